''' <summary>
''' Lets the user pick one of a set of fixed skin IDs, passes it to Form1.ApplyVehicleSkinAsync, and
''' locks the form's controls while that call runs. Each click handler disables the controls, awaits
''' the apply call, and then shows InfoPane whatever the outcome. Showing InfoPane starts Timer1,
''' which counts DismissBtn.Value down to zero. Reaching zero, or clicking DismissBtn, runs
''' EnablePanels, which hides the pane, resets the count and unlocks the controls. The Closing
''' handler reads CloseBtn.Enabled, so the form cannot be closed while the controls are locked.
''' </summary>
Public Class PimpMyRide

    ''' <summary>
    ''' Called at the start of every skin handler, before its await, so no second selection can be
    ''' made while one apply call is pending.
    ''' </summary>
    Public Sub DisablePanels()
        Color1.Enabled = False
        Color2.Enabled = False
        Color3.Enabled = False
        Color4.Enabled = False
        Color5.Enabled = False
        Color6.Enabled = False
        Color7.Enabled = False
        Color8.Enabled = False
        Color9.Enabled = False
        Color10.Enabled = False
        Color11.Enabled = False
        Color12.Enabled = False
        Color13.Enabled = False
        Color14.Enabled = False
        Color15.Enabled = False
        Color16.Enabled = False
        ' Disabling CloseBtn also blocks closing the form by any other route, because
        ' PimpMyRide_Closing treats a disabled CloseBtn as the lock flag.
        CloseBtn.Enabled = False
    End Sub

    ''' <summary>
    ''' This is the only way out of the locked state. It is reached either when the countdown hits
    ''' zero or when DismissBtn is clicked.
    ''' </summary>
    Public Sub EnablePanels()
        InfoPane.Visible = False
        ' Restoring the count here means every later InfoPane showing counts down from 3 again.
        ' For example, the value goes 3, 2, 1, 0 over three ticks.
        DismissBtn.Value = 3
        Color1.Enabled = True
        Color2.Enabled = True
        Color3.Enabled = True
        Color4.Enabled = True
        Color5.Enabled = True
        Color6.Enabled = True
        Color7.Enabled = True
        Color8.Enabled = True
        Color9.Enabled = True
        Color10.Enabled = True
        Color11.Enabled = True
        Color12.Enabled = True
        Color13.Enabled = True
        Color14.Enabled = True
        Color15.Enabled = True
        Color16.Enabled = True
        CloseBtn.Enabled = True
    End Sub

    Private Sub PimpMyRide_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Using the button's Enabled state as the flag means the lock set by DisablePanels covers
        ' the window's own close command too, not only CloseBtn.
        If CloseBtn.Enabled = False Then e.Cancel = True

    End Sub

    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click
        Me.Close()
    End Sub

    Private Sub PimpMyRide_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Keeps the info pane drawn above the overlapping controls whenever it is made visible
        ' later.
        InfoPane.BringToFront()
    End Sub
    Private Sub InfoPane_VisibleChanged(sender As Object, e As EventArgs) Handles InfoPane.VisibleChanged
        ' Only the transition to visible starts the countdown. Hiding the pane in EnablePanels
        ' also raises this event but leaves the timer alone.
        If InfoPane.Visible = True Then
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick removes one from the displayed count. With the reset value of 3, the panels
        ' unlock on the third tick after the pane appears.
        DismissBtn.Value -= 1
        ' The timer is stopped before EnablePanels resets the value, so no further tick runs
        ' against the fresh count.
        If DismissBtn.Value = 0 Then
            Timer1.Stop()
            EnablePanels()

        End If
    End Sub

    Private Sub DismissBtn_Click(sender As Object, e As EventArgs) Handles DismissBtn.Click
        ' Stopping first keeps a pending tick from counting down the value that EnablePanels is
        ' about to reset to 3.
        Timer1.Stop()
        EnablePanels()
    End Sub
 
    Private Async Sub LogInButton1_Click(sender As Object, e As EventArgs) Handles LogInButton1.Click
        DisablePanels()
        ' The skin ID is the only thing that differs between this handler and the others that
        ' follow. Each passes its own constant to the same apply call.
        Dim SkinID = 835
        Try
            ' The returned value is stored but never read. Success and failure lead to the same
            ' pane.
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            ' Running in Finally guarantees the pane appears, and the countdown starts, even when
            ' the apply call throws. Without it the controls would stay disabled and the form
            ' could not be closed.
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton2_Click(sender As Object, e As EventArgs) Handles LogInButton2.Click
        DisablePanels()
        Dim SkinID = 837
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton3_Click(sender As Object, e As EventArgs) Handles LogInButton3.Click
        ' Same lock, await, show-pane sequence as the first handler, with the ID constant as the
        ' only change.
        DisablePanels()
        Dim SkinID = 1001
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton4_Click(sender As Object, e As EventArgs) Handles LogInButton4.Click
        DisablePanels()
        Dim SkinID = 1002
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton5_Click(sender As Object, e As EventArgs) Handles LogInButton5.Click
        DisablePanels()
        Dim SkinID = 1004
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton10_Click(sender As Object, e As EventArgs) Handles LogInButton10.Click
        DisablePanels()
        Dim SkinID = 1005
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton16_Click(sender As Object, e As EventArgs) Handles LogInButton16.Click
        DisablePanels()
        Dim SkinID = 1006
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' As in every handler here, an exception from the apply call is caught and dropped, so the
    ''' user sees the same info pane either way.
    ''' </summary>
    Private Async Sub LogInButton9_Click(sender As Object, e As EventArgs) Handles LogInButton9.Click
        DisablePanels()
        Dim SkinID = 1146
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub

    Private Async Sub LogInButton8_Click(sender As Object, e As EventArgs) Handles LogInButton8.Click
        DisablePanels()
        Dim SkinID = 1148
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton7_Click(sender As Object, e As EventArgs) Handles LogInButton7.Click
        DisablePanels()
        Dim SkinID = 140
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub

    Private Async Sub LogInButton6_Click(sender As Object, e As EventArgs) Handles LogInButton6.Click
        DisablePanels()
        Dim SkinID = 267
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton15_Click(sender As Object, e As EventArgs) Handles LogInButton15.Click
        DisablePanels()
        Dim SkinID = 173
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton14_Click(sender As Object, e As EventArgs) Handles LogInButton14.Click
        DisablePanels()
        Dim SkinID = 180
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton13_Click(sender As Object, e As EventArgs) Handles LogInButton13.Click
        DisablePanels()
        Dim SkinID = 181
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton12_Click(sender As Object, e As EventArgs) Handles LogInButton12.Click
        DisablePanels()
        Dim SkinID = 189
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    Private Async Sub LogInButton11_Click(sender As Object, e As EventArgs) Handles LogInButton11.Click
        DisablePanels()
        Dim SkinID = 221
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' Even the last handler calls DisablePanels before awaiting, so a second click cannot start an
    ''' overlapping apply call while this one is pending.
    ''' </summary>
    Private Async Sub LogInButton17_Click(sender As Object, e As EventArgs) Handles LogInButton17.Click
        DisablePanels()
        Dim SkinID = 840
        Try
            Dim result = Await Form1.ApplyVehicleSkinAsync(SkinID)
        Catch ex As Exception
        Finally
            InfoPane.Visible = True
        End Try
    End Sub
End Class
