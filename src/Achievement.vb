''' <summary>
''' Shows a banner notification that fades in, stays for a while, fades out and keeps itself in a
''' stack with the other open banners. On load it starts fully transparent, plays its sound in the
''' background, adds itself to the shared ActiveAchievements list and repositions every listed
''' banner. Start raises opacity until it reaches the cap and then starts the Finish timer, whose
''' tick calls Close. The first Close is cancelled so a fade-out can run. When opacity reaches zero,
''' the fade-out sets _fadeDone and calls Close again; that close succeeds, removes the banner from
''' the list and restacks the rest.
''' </summary>
Public Class Achievement
    Private Const MaxOpacity As Double = 0.95
    Private Shared ReadOnly ActiveAchievements As New List(Of Achievement)()
    ''' <summary>
    ''' Stops a repeated Close request during fade-out from starting a second fade-out timer.
    ''' </summary>
    Private _fading As Boolean = False
    ''' <summary>
    ''' Only the fade-out timer sets this, so only its own Close call gets through FormClosing.
    ''' </summary>
    Private _fadeDone As Boolean = False

    ' Properties to set text
    Public Property AchievementTitleText As String
        Get
            Return If(AchievementTitle IsNot Nothing, AchievementTitle.Text, String.Empty)
        End Get
        Set(value As String)
            If AchievementTitle IsNot Nothing Then AchievementTitle.Text = value
        End Set
    End Property

    Public Property AchievementDescText As String
        Get
            Return If(AchievementDesc IsNot Nothing, AchievementDesc.Text, String.Empty)
        End Get
        Set(value As String)
            If AchievementDesc IsNot Nothing Then AchievementDesc.Text = value
        End Set
    End Property

    Private Sub Achievement_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Initialize form properties
        Me.Opacity = 0
        Me.BackColor = Color.Black

        My.Computer.Audio.Play(My.Resources.Resources1.AchievementSound1, AudioPlayMode.Background)

        ' Because black matches the back colour, the form background is see-through, and so is any
        ' exactly black pixel of the stretched banner.
        Me.TransparencyKey = Color.Black

        Me.BackgroundImage = My.Resources.Resources.AchievementBanner
        Me.BackgroundImageLayout = ImageLayout.Stretch

        ' Add to active achievements list
        ActiveAchievements.Add(Me)

        ' Update positions for all active achievements
        UpdatePositions()

        ' Start fading in
        Me.Start()
    End Sub

    Public Shared Sub UpdatePositions()
        ' Position each achievement based on its index in the list
        For i As Integer = 0 To ActiveAchievements.Count - 1
            Dim entry = ActiveAchievements(i)
            Dim workArea = Screen.FromControl(entry).WorkingArea
            ' Slot i sits below the banners before it: with Height 80, i = 2 gives workArea.Top +
            ' 40 + 2 * 90, which is workArea.Top + 220.
            Dim topOffset As Integer = workArea.Top + 40 + (i * (entry.Height + 10)) ' 10px spacing
            Dim leftPos As Integer = workArea.Left + (workArea.Width - entry.Width) \ 2

            entry.Location = New Point(leftPos, topOffset)
        Next
    End Sub

    Public Sub Start()
        ' Start fade-in effect
        Me.Opacity = 0

        Dim fadeInTimer As New Timer()
        fadeInTimer.Interval = 100
        AddHandler fadeInTimer.Tick, Sub()
                                         ' Ten ticks of 100 ms go 0.1 up to 0.9, and then 1.0 is
                                         ' clamped to 0.95, so the fade-in takes about one second.
                                         Me.Opacity = Math.Min(MaxOpacity, Me.Opacity + 0.1)
                                         If Me.Opacity >= MaxOpacity Then
                                             fadeInTimer.Stop()
                                             fadeInTimer.Dispose()
                                             ' Finish starts only once the banner is fully
                                             ' visible, so the display time is counted from that
                                             ' point.
                                             Me.Finish.Start()
                                         End If
                                     End Sub
        fadeInTimer.Start()
    End Sub

    Private Sub Achievement_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If _fadeDone Then
            ' Allow closing after fade-out
            ActiveAchievements.Remove(Me)
            UpdatePositions()

        Else
            ' The close is refused here; the fade-out timer closes the form again once it is
            ' invisible.
            e.Cancel = True
            If _fading Then Return

            _fading = True
            ' Start fade-out effect
            Dim fadeOutTimer As New Timer()
            fadeOutTimer.Interval = 100
            AddHandler fadeOutTimer.Tick, Sub()
                                              Me.Opacity = Math.Max(0, Me.Opacity - 0.1)
                                              If Me.Opacity <= 0 Then
                                                  fadeOutTimer.Stop()
                                                  fadeOutTimer.Dispose()
                                                  Me._fadeDone = True
                                                  ' FormClosing runs again, this time with _fadeDone
                                                  ' set, so the form closes.
                                                  Me.Close()
                                              End If
                                          End Sub
            fadeOutTimer.Start()
        End If
    End Sub

    Private Sub Finish_Tick(sender As Object, e As EventArgs) Handles Finish.Tick
        ' Stopping first makes the display time a one-shot.
        Finish.Stop()
        Me.Close()
    End Sub
End Class
