<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditorToolbar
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
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.ts_text_Open = New System.Windows.Forms.ToolStripButton
        Me.ts_text_Find = New System.Windows.Forms.ToolStripButton
        Me.ts_text_Findnext = New System.Windows.Forms.ToolStripButton
        Me.ts_text_FindPrev = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ts_text_SaveAsText = New System.Windows.Forms.ToolStripButton
        Me.ts_text_Copy = New System.Windows.Forms.ToolStripButton
        Me.ts_text_PrintPreview = New System.Windows.Forms.ToolStripButton
        Me.ts_text_Print = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.BackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.ts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ts.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_text_Open, Me.ts_text_Find, Me.ts_text_Findnext, Me.ts_text_FindPrev, Me.ToolStripSeparator2, Me.ts_text_SaveAsText, Me.ts_text_Copy, Me.ts_text_PrintPreview, Me.ts_text_Print})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(439, 40)
        Me.ts.TabIndex = 32
        '
        'ts_text_Open
        '
        Me.ts_text_Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_text_Open.Image = ImageResources.GetBitmap079()
        Me.ts_text_Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_Open.Name = "ts_text_Open"
        Me.ts_text_Open.Size = New System.Drawing.Size(28, 37)
        Me.ts_text_Open.Text = "Open"
        Me.ts_text_Open.ToolTipText = "Open File"
        '
        'ts_text_Find
        '
        Me.ts_text_Find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_text_Find.Image = ImageResources.GetBitmap068()
        Me.ts_text_Find.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_text_Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_Find.Name = "ts_text_Find"
        Me.ts_text_Find.Size = New System.Drawing.Size(28, 37)
        Me.ts_text_Find.Text = "Find Word"
        Me.ts_text_Find.ToolTipText = "Find Word"
        '
        'ts_text_Findnext
        '
        Me.ts_text_Findnext.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ts_text_Findnext.Image = ImageResources.GetBitmap132()
        Me.ts_text_Findnext.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_text_Findnext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_Findnext.Name = "ts_text_Findnext"
        Me.ts_text_Findnext.Size = New System.Drawing.Size(85, 37)
        Me.ts_text_Findnext.Text = "Find Next"
        Me.ts_text_Findnext.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ts_text_Findnext.ToolTipText = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ts_text_FindPrev
        '
        Me.ts_text_FindPrev.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ts_text_FindPrev.Image = ImageResources.GetBitmap133()
        Me.ts_text_FindPrev.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_text_FindPrev.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_FindPrev.Name = "ts_text_FindPrev"
        Me.ts_text_FindPrev.Size = New System.Drawing.Size(84, 37)
        Me.ts_text_FindPrev.Text = "Find Prev"
        Me.ts_text_FindPrev.ToolTipText = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'ts_text_SaveAsText
        '
        Me.ts_text_SaveAsText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_text_SaveAsText.Image = ImageResources.GetBitmap139()
        Me.ts_text_SaveAsText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_SaveAsText.Name = "ts_text_SaveAsText"
        Me.ts_text_SaveAsText.Size = New System.Drawing.Size(28, 37)
        Me.ts_text_SaveAsText.Text = "Save As Text"
        Me.ts_text_SaveAsText.ToolTipText = "Save Text"
        '
        'ts_text_Copy
        '
        Me.ts_text_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_text_Copy.Image = ImageResources.GetBitmap060()
        Me.ts_text_Copy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ts_text_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_Copy.Name = "ts_text_Copy"
        Me.ts_text_Copy.Size = New System.Drawing.Size(25, 37)
        Me.ts_text_Copy.Text = "Copy"
        '
        'ts_text_PrintPreview
        '
        Me.ts_text_PrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_text_PrintPreview.Image = ImageResources.GetBitmap137()
        Me.ts_text_PrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_PrintPreview.Name = "ts_text_PrintPreview"
        Me.ts_text_PrintPreview.Size = New System.Drawing.Size(28, 37)
        Me.ts_text_PrintPreview.Text = "Print Preview"
        '
        'ts_text_Print
        '
        Me.ts_text_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ts_text_Print.Image = ImageResources.GetBitmap136()
        Me.ts_text_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ts_text_Print.Name = "ts_text_Print"
        Me.ts_text_Print.Size = New System.Drawing.Size(28, 37)
        Me.ts_text_Print.Text = "Print"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'EditorToolbar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ts)
        Me.Name = "EditorToolbar"
        Me.Size = New System.Drawing.Size(439, 40)
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_text_PrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_text_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_text_Find As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_text_Findnext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_text_FindPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_text_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ts_text_SaveAsText As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts_text_Open As System.Windows.Forms.ToolStripButton

End Class
