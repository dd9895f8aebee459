''' <summary>
''' Watches the embedded browser's page title for the outcome of an ownership check; on success it
''' tells the user and notifies the main form, and on failure it warns the user and reloads the
''' validation page.
''' </summary>
Public Class ManualValidationProcess

    Private Sub WebBrowser1_DocumentTitleChanged(sender As Object, e As EventArgs) Handles WebBrowser1.DocumentTitleChanged
        ' Contains is case-sensitive, and a title with neither marker does nothing.
        If WebBrowser1.DocumentTitle.Contains("OwnerShipValidated") Then
            '// Navigate to a blank page
            WebBrowser1.Navigate("about:blank")
            MsgBox("Thanks for confirming you own this game!", MsgBoxStyle.Information, "Validation Confirmed!")
            Form1.OwnershipConfirmed()
        ElseIf WebBrowser1.DocumentTitle.Contains("NotValidated") Then
            '// Navigate to a blank page
            WebBrowser1.Navigate("about:blank")
            MsgBox("You have not confirmed you own this game. Please wait for someone to validate your ownership.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Validation Failed")
            ' Runs after the message box closes, which restarts the check.
            WebBrowser1.Navigate("https://validation.example/ApocalypseRevived/validate.php")
        End If
    End Sub

End Class
