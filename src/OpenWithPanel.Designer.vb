<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpenWithPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lvw_OpenWith = New System.Windows.Forms.ListView
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctl_Sep_Top_Top = New SeparatorBar
        Me.cmd_New = New ImageButton
        Me.cmd_Modify = New ImageButton
        Me.cmd_Delete = New ImageButton
        Me.ctl__DropShadow1 = New CaptionPainter
        Me.SuspendLayout()
        '
        'lvw_OpenWith
        '
        Me.lvw_OpenWith.Alignment = System.Windows.Forms.ListViewAlignment.[Default]
        Me.lvw_OpenWith.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lvw_OpenWith.BackgroundImageTiled = True
        Me.lvw_OpenWith.CheckBoxes = True
        Me.lvw_OpenWith.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvw_OpenWith.FullRowSelect = True
        Me.lvw_OpenWith.GridLines = True
        Me.lvw_OpenWith.HideSelection = False
        Me.lvw_OpenWith.Location = New System.Drawing.Point(8, 31)
        Me.lvw_OpenWith.Name = "lvw_OpenWith"
        Me.lvw_OpenWith.OwnerDraw = True
        Me.lvw_OpenWith.Size = New System.Drawing.Size(348, 250)
        Me.lvw_OpenWith.TabIndex = 116
        Me.lvw_OpenWith.UseCompatibleStateImageBehavior = False
        '
        'ctl_Sep_Top_Top
        '
        Me.ctl_Sep_Top_Top.Location = New System.Drawing.Point(3, 23)
        Me.ctl_Sep_Top_Top.Name = "ctl_Sep_Top_Top"
        Me.ctl_Sep_Top_Top.Type = SeparatorBar.SeparatorStyle.GradientRightToLeft
        Me.ctl_Sep_Top_Top.Size = New System.Drawing.Size(407, 2)
        Me.ctl_Sep_Top_Top.TabIndex = 122
        '
        'cmd_New
        '
        Me.cmd_New.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.cmd_New.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_New.Image = ImageResources.GetBitmap114()
        Me.cmd_New.Location = New System.Drawing.Point(362, 36)
        Me.cmd_New.Name = "cmd_New"
        Me.cmd_New.Size = New System.Drawing.Size(58, 28)
        Me.cmd_New.TabIndex = 121
        '
        'cmd_Modify
        '
        Me.cmd_Modify.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.cmd_Modify.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Modify.Image = ImageResources.GetBitmap113()
        Me.cmd_Modify.Location = New System.Drawing.Point(362, 73)
        Me.cmd_Modify.Name = "cmd_Modify"
        Me.cmd_Modify.Size = New System.Drawing.Size(58, 28)
        Me.cmd_Modify.TabIndex = 120
        '
        'cmd_Delete
        '
        Me.cmd_Delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.cmd_Delete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Delete.Image = ImageResources.GetBitmap112()
        Me.cmd_Delete.Location = New System.Drawing.Point(362, 110)
        Me.cmd_Delete.Name = "cmd_Delete"
        Me.cmd_Delete.Size = New System.Drawing.Size(58, 28)
        Me.cmd_Delete.TabIndex = 119
        '
        'ctl__DropShadow1
        '
        Me.ctl__DropShadow1.BackColor = System.Drawing.Color.Gray
        Me.ctl__DropShadow1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctl__DropShadow1.Location = New System.Drawing.Point(0, 0)
        Me.ctl__DropShadow1.Name = "CtlDrop"
        Me.ctl__DropShadow1.Size = New System.Drawing.Size(427, 292)
        Me.ctl__DropShadow1.TabIndex = 5
        '
        'OpenWithPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ctl_Sep_Top_Top)
        Me.Controls.Add(Me.cmd_New)
        Me.Controls.Add(Me.cmd_Modify)
        Me.Controls.Add(Me.cmd_Delete)
        Me.Controls.Add(Me.lvw_OpenWith)
        Me.Controls.Add(Me.ctl__DropShadow1)
        Me.Name = "OpenWithPanel"
        Me.Size = New System.Drawing.Size(427, 292)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctl__DropShadow1 As CaptionPainter
    Public WithEvents lvw_OpenWith As System.Windows.Forms.ListView
    Friend WithEvents cmd_Delete As ImageButton
    Friend WithEvents cmd_Modify As ImageButton
    Friend WithEvents cmd_New As ImageButton
    Friend WithEvents ctl_Sep_Top_Top As SeparatorBar
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip

End Class
