''' <summary>
''' The program's alert dialog and the icons it shows.
''' </summary>
Friend Module Alerts

    Friend Enum AlertIcon
        None
        Critical
        Information
        Question
        [Stop]
    End Enum

    ''' <summary>
    ''' Shows a caption and a text with an icon. A question asks Yes or No; every other alert has OK.
    ''' </summary>
    Friend NotInheritable Class AlertDialog
        Inherits Form

        Friend ReadOnly MessageLabel As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(8), .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly IconBox As New PictureBox With {.Dock = DockStyle.Left, .Width = 48, .SizeMode = PictureBoxSizeMode.CenterImage}
        Private ReadOnly Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
        Friend ReadOnly OkButton As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        Friend ReadOnly NoButton As New Button With {.Text = "No", .DialogResult = DialogResult.No}
        Friend ReadOnly YesButton As New Button With {.Text = "Yes", .DialogResult = DialogResult.Yes}

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            Size = New Size(420, 170)
            Buttons.Controls.AddRange(New Control() {OkButton, NoButton, YesButton})
            Controls.AddRange(New Control() {MessageLabel, IconBox, Buttons})
        End Sub

        ''' <summary>
        ''' Shows the alert at left and top on the screen, or centred where they are -1. A modal alert
        ''' returns the button chosen; a modeless one returns Ok at once.
        ''' </summary>
        Friend Function ShowAlert(ByVal caption As String, ByVal text As String, ByVal icon As AlertIcon, ByVal left As Integer, ByVal top As Integer, ByVal modal As Boolean) As MsgBoxResult
            Me.Text = caption
            MessageLabel.Text = text
            Select Case icon
                Case AlertIcon.Critical, AlertIcon.Stop
                    IconBox.Image = SystemIcons.Error.ToBitmap()
                Case AlertIcon.Information
                    IconBox.Image = SystemIcons.Information.ToBitmap()
                Case AlertIcon.Question
                    IconBox.Image = SystemIcons.Question.ToBitmap()
                Case Else
                    IconBox.Image = Nothing
            End Select
            Dim asks As Boolean = icon = AlertIcon.Question
            OkButton.Visible = Not asks
            YesButton.Visible = asks
            NoButton.Visible = asks
            AcceptButton = If(asks, YesButton, OkButton)
            CancelButton = If(asks, NoButton, OkButton)
            If left = -1 OrElse top = -1 Then
                StartPosition = FormStartPosition.CenterScreen
            Else
                StartPosition = FormStartPosition.Manual
                Location = New Point(left, top)
            End If
            If Not modal Then
                Show()
                Return MsgBoxResult.Ok
            End If
            Return CType(ShowDialog(), MsgBoxResult)
        End Function

    End Class

End Module
