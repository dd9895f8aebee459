''' <summary>
''' Draws the server options strip dark: the strip's own back colour, no border, a lighter
''' highlight under the item the mouse is on, and white text.
''' </summary>
Public Class DarkToolStripRenderer
    Inherits ToolStripProfessionalRenderer

    Private ReadOnly HighlightColour As Color = Color.FromArgb(42, 42, 42)

    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        Using background As New SolidBrush(e.ToolStrip.BackColor)
            e.Graphics.FillRectangle(background, e.AffectedBounds)
        End Using
    End Sub

    Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
    End Sub

    Protected Overrides Sub OnRenderButtonBackground(e As ToolStripItemRenderEventArgs)
        If e.Item.Selected OrElse e.Item.Pressed Then
            Using highlight As New SolidBrush(HighlightColour)
                e.Graphics.FillRectangle(highlight, New Rectangle(Point.Empty, e.Item.Size))
            End Using
        End If
    End Sub

    Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
        e.TextColor = Color.White
        MyBase.OnRenderItemText(e)
    End Sub
End Class
