Imports System.Drawing.Drawing2D

''' <summary>
''' A panel drawn with a drop shadow, a border and a header band that shows HeaderImage and Text.
''' </summary>
Friend Class StyledPanel
    Inherits Panel

    Private Const HeaderHeight As Integer = 24

    Public Property HeaderBackColor() As Color = Color.SteelBlue
    Public Property HeaderForeColor() As Color = Color.White
    Public Property HeaderImage() As Image
    Public Property BorderColor() As Color = Color.Silver
    Public Property BorderWidth() As Integer = 1
    Public Property ShadowColor() As Color = Color.Black
    Public Property ShadowOffset() As Point = New Point(4, 4)

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim box As New Rectangle(0, 0, Width - ShadowOffset.X - 1, Height - ShadowOffset.Y - 1)
        Using shadow As New SolidBrush(Color.FromArgb(60, ShadowColor))
            e.Graphics.FillRectangle(shadow, box.X + ShadowOffset.X, box.Y + ShadowOffset.Y, box.Width, box.Height)
        End Using
        e.Graphics.FillRectangle(SystemBrushes.Control, box)
        Using header As New SolidBrush(HeaderBackColor), caption As New SolidBrush(HeaderForeColor)
            e.Graphics.FillRectangle(header, box.X, box.Y, box.Width, HeaderHeight)
            Dim textLeft As Integer = 6
            If HeaderImage IsNot Nothing Then
                e.Graphics.DrawImage(HeaderImage, 4, 4, HeaderHeight - 8, HeaderHeight - 8)
                textLeft += HeaderHeight
            End If
            e.Graphics.DrawString(Text, Font, caption, textLeft, 5)
        End Using
        Using border As New Pen(BorderColor, BorderWidth)
            e.Graphics.DrawRectangle(border, box)
        End Using
    End Sub

End Class

''' <summary>
''' A thin bar that separates parts of a panel: a plain line, or a gradient that fades from right to
''' left.
''' </summary>
Friend Class SeparatorBar
    Inherits Control

    Friend Enum SeparatorStyle
        Line
        GradientRightToLeft
    End Enum

    Public Property Type() As SeparatorStyle = SeparatorStyle.Line

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        ForeColor = Color.FromArgb(85, 94, 115)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Width <= 0 OrElse Height <= 0 Then Exit Sub
        If Type = SeparatorStyle.GradientRightToLeft Then
            Using fade As New LinearGradientBrush(ClientRectangle, Color.Transparent, ForeColor, LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(fade, ClientRectangle)
            End Using
        Else
            Using line As New SolidBrush(ForeColor)
                e.Graphics.FillRectangle(line, ClientRectangle)
            End Using
        End If
    End Sub

End Class

''' <summary>
''' A background that a panel paints its caption on, with the shared caption painters.
''' </summary>
Friend Class CaptionPainter
    Inherits Panel

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    ''' <summary>Draws text at the top left in white over a black shadow.</summary>
    Friend Shared Sub DropShadow(ByVal e As PaintEventArgs, ByVal text As String, ByVal width As Integer, ByVal fontSize As Single)
        Using captionFont As New Font("Segoe UI", fontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString(text, captionFont, Brushes.Black, New RectangleF(7, 5, width - 7, fontSize * 2))
            e.Graphics.DrawString(text, captionFont, Brushes.White, New RectangleF(6, 4, width - 6, fontSize * 2))
        End Using
    End Sub

    ''' <summary>Draws text as a caption at the top left, over a line as wide as width, with no fill.</summary>
    Friend Shared Sub SkinFrameNoColor(ByVal e As PaintEventArgs, ByVal text As String, ByVal width As Integer, ByVal fontSize As Single)
        Using captionFont As New Font("Segoe UI", fontSize, FontStyle.Bold, GraphicsUnit.Pixel)
            e.Graphics.DrawString(text, captionFont, Brushes.Black, 6, 4)
            e.Graphics.DrawLine(Pens.Gray, 0, CInt(fontSize * 2) + 4, width - 1, CInt(fontSize * 2) + 4)
        End Using
    End Sub

End Class

''' <summary>
''' Background and border painters shared by the program's controls.
''' </summary>
Friend NotInheritable Class PaintHelper

    ''' <summary>Draws a border around the control's client area.</summary>
    Friend Shared Sub DrawRectangle(ByVal g As Graphics, ByVal ctl As Control)
        g.DrawRectangle(Pens.SlateGray, 0, 0, ctl.ClientSize.Width - 1, ctl.ClientSize.Height - 1)
    End Sub

    ''' <summary>Fills the control's client area with a light vertical gradient.</summary>
    Friend Shared Sub PaintBackground(ByVal g As Graphics, ByVal ctl As Control)
        If ctl.ClientSize.Width <= 0 OrElse ctl.ClientSize.Height <= 0 Then Exit Sub
        Using fill As New LinearGradientBrush(ctl.ClientRectangle, AppSettings.TitleColorTo, AppSettings.TitleColorFrom, LinearGradientMode.Vertical)
            g.FillRectangle(fill, ctl.ClientRectangle)
        End Using
    End Sub

End Class

''' <summary>
''' Sets a picture button's image and tooltip.
''' </summary>
Friend NotInheritable Class ImageLoader

    Friend Shared ReadOnly ToolTips As New ToolTip()

    Friend Shared Sub SetImage(ByVal button As ImageButton, ByVal image As Bitmap, ByVal toolTipText As String)
        button.Image = image
        ToolTips.SetToolTip(button.InnerButton, toolTipText)
    End Sub

End Class

''' <summary>
''' A view page over the file list, with the button that shows and switches the hover mode.
''' </summary>
Friend Class ViewPage
    Inherits TabPage

    Friend ReadOnly Mode As AppSettings.ViewMode
    Friend ReadOnly HoverButton As New ImageButton With {.Location = New Point(4, 2), .Size = New Size(24, 24)}

    Public Sub New(ByVal text As String, ByVal mode As AppSettings.ViewMode)
        MyBase.New(text)
        Me.Mode = mode
        Controls.Add(HoverButton)
    End Sub

End Class

''' <summary>
''' Shows the line of the text area that the last found word stands on.
''' </summary>
Friend Class PageTurner
    Inherits UserControl

    Friend ReadOnly txtChange As New TextBox With {.Dock = DockStyle.Left, .Width = 60, .ReadOnly = True}

    Public Sub New()
        Controls.Add(txtChange)
        Controls.Add(New Label With {.Text = "Line:", .Dock = DockStyle.Left, .AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft})
    End Sub

End Class

''' <summary>
''' The floating label by the mouse that tells what dropping files on a folder of the folder list
''' will do, in the colour of that transfer.
''' </summary>
Friend NotInheritable Class Dir_PasteToGr
    Inherits Form

    Friend WithEvents Dir_PasteTxt As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend Dir_PasteDisabled As Boolean
    Friend Dir_PasteMove As Boolean
    Friend Dir_PasteCopy As Boolean

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.Manual
        Controls.Add(Dir_PasteTxt)
    End Sub

    ''' <summary>Clears the transfer shown, for the next step of a drag.</summary>
    Friend Sub ClearTransfer()
        Dir_PasteDisabled = False
        Dir_PasteMove = False
        Dir_PasteCopy = False
    End Sub

    Private Sub Dir_PasteTxt_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Dir_PasteTxt.Paint
        Dim back As Color = SystemColors.Info
        If Dir_PasteDisabled Then
            back = AppSettings.ErrorColor
        ElseIf Dir_PasteMove Then
            back = AppSettings.DragMoveColor
        ElseIf Dir_PasteCopy Then
            back = AppSettings.DragCopyColor
        End If
        e.Graphics.Clear(back)
        TextRenderer.DrawText(e.Graphics, Dir_PasteTxt.Text, Dir_PasteTxt.Font, Dir_PasteTxt.ClientRectangle, Color.Black, TextFormatFlags.SingleLine Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

End Class
