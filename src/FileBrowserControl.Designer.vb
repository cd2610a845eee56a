<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileBrowserControl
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
        Me.lvw_File = New System.Windows.Forms.ListView
        Me.mnu_File = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnu_File_Hover = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Suspend_Hover = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu_File_Open = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_OpenExplorer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Find = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_SelAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu_File_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_file_SaveFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Sep_4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu_File_Tab1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Tab2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Sep_1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu_File_Resize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_ToFav = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_ToJunk = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_ToDir = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Sep_2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu_File_Cut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Paste = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File_Sep_3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu_File_Rename = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_File.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvw_File
        '
        Me.lvw_File.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.lvw_File.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.lvw_File.BackgroundImageTiled = True
        Me.lvw_File.ContextMenuStrip = Me.mnu_File
        Me.lvw_File.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw_File.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvw_File.FullRowSelect = True
        Me.lvw_File.HideSelection = False
        Me.lvw_File.Location = New System.Drawing.Point(4, 4)
        Me.lvw_File.Name = "lvw_File"
        Me.lvw_File.Size = New System.Drawing.Size(320, 407)
        Me.lvw_File.TabIndex = 1
        Me.lvw_File.UseCompatibleStateImageBehavior = False
        '
        'mnu_File
        '
        Me.mnu_File.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_File_Hover, Me.mnu_File_Suspend_Hover, Me.ToolStripSeparator2, Me.mnu_File_Open, Me.mnu_File_OpenExplorer, Me.mnu_File_Find, Me.mnu_File_SelAll, Me.mnu_File_Copy, Me.ToolStripSeparator1, Me.mnu_File_Save, Me.mnu_file_SaveFolder, Me.mnu_File_Sep_4, Me.mnu_File_Tab1, Me.mnu_File_Tab2, Me.mnu_File_Sep_1, Me.mnu_File_Resize, Me.mnu_File_ToFav, Me.mnu_File_ToJunk, Me.mnu_File_ToDir, Me.mnu_File_Sep_2, Me.mnu_File_Cut, Me.mnu_File_Paste, Me.mnu_File_Sep_3, Me.mnu_File_Rename})
        Me.mnu_File.Name = "mnu_File"
        Me.mnu_File.Size = New System.Drawing.Size(279, 458)
        '
        'mnu_File_Hover
        '
        Me.mnu_File_Hover.CheckOnClick = True
        Me.mnu_File_Hover.Image = CType(ImageResources.GetBitmap103(), System.Drawing.Image)
        Me.mnu_File_Hover.Name = "mnu_File_Hover"
        Me.mnu_File_Hover.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnu_File_Hover.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Hover.Text = "Hover over file"
        '
        'mnu_File_Suspend_Hover
        '
        Me.mnu_File_Suspend_Hover.Image = CType(ImageResources.GetBitmap104(), System.Drawing.Image)
        Me.mnu_File_Suspend_Hover.Name = "mnu_File_Suspend_Hover"
        Me.mnu_File_Suspend_Hover.ShortcutKeyDisplayString = "Del"
        Me.mnu_File_Suspend_Hover.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Suspend_Hover.Text = "Continue File Hover Scrolling..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(275, 6)
        '
        'mnu_File_Open
        '
        Me.mnu_File_Open.Image = CType(ImageResources.GetBitmap079(), System.Drawing.Image)
        Me.mnu_File_Open.Name = "mnu_File_Open"
        Me.mnu_File_Open.ShortcutKeyDisplayString = "Enter"
        Me.mnu_File_Open.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnu_File_Open.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Open.Text = "Open Physical File Location ..."
        Me.mnu_File_Open.ToolTipText = "Show Folder Content"
        '
        'mnu_File_OpenExplorer
        '
        Me.mnu_File_OpenExplorer.Name = "mnu_File_OpenExplorer"
        Me.mnu_File_OpenExplorer.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnu_File_OpenExplorer.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_OpenExplorer.Text = "Open file in Windows Explorer"
        '
        'mnu_File_Find
        '
        Me.mnu_File_Find.Image = CType(ImageResources.GetBitmap068(), System.Drawing.Image)
        Me.mnu_File_Find.Name = "mnu_File_Find"
        Me.mnu_File_Find.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnu_File_Find.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Find.Text = "Find links in name or file extension ..."
        '
        'mnu_File_SelAll
        '
        Me.mnu_File_SelAll.Name = "mnu_File_SelAll"
        Me.mnu_File_SelAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnu_File_SelAll.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_SelAll.Text = "Select All Files mode"
        '
        'mnu_File_Copy
        '
        Me.mnu_File_Copy.Image = CType(ImageResources.GetBitmap060(), System.Drawing.Image)
        Me.mnu_File_Copy.Name = "mnu_File_Copy"
        Me.mnu_File_Copy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnu_File_Copy.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Copy.Text = "Copy"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(275, 6)
        '
        'mnu_File_Save
        '
        Me.mnu_File_Save.Image = CType(ImageResources.GetBitmap139(), System.Drawing.Image)
        Me.mnu_File_Save.Name = "mnu_File_Save"
        Me.mnu_File_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnu_File_Save.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Save.Text = "Save the web page"
        '
        'mnu_file_SaveFolder
        '
        Me.mnu_file_SaveFolder.Image = CType(ImageResources.GetBitmap139(), System.Drawing.Image)
        Me.mnu_file_SaveFolder.Name = "mnu_file_SaveFolder"
        Me.mnu_file_SaveFolder.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnu_file_SaveFolder.Size = New System.Drawing.Size(278, 22)
        Me.mnu_file_SaveFolder.Text = "Save the web pages of linked websites"
        '
        'mnu_File_Sep_4
        '
        Me.mnu_File_Sep_4.Name = "mnu_File_Sep_4"
        Me.mnu_File_Sep_4.Size = New System.Drawing.Size(275, 6)
        '
        'mnu_File_Tab1
        '
        Me.mnu_File_Tab1.Name = "mnu_File_Tab1"
        Me.mnu_File_Tab1.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnu_File_Tab1.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Tab1.Text = "Close this tab"
        '
        'mnu_File_Tab2
        '
        Me.mnu_File_Tab2.Name = "mnu_File_Tab2"
        Me.mnu_File_Tab2.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnu_File_Tab2.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Tab2.Text = "Navigate in new window or tab"
        '
        'mnu_File_Sep_1
        '
        Me.mnu_File_Sep_1.Name = "mnu_File_Sep_1"
        Me.mnu_File_Sep_1.Size = New System.Drawing.Size(275, 6)
        Me.mnu_File_Sep_1.Visible = False
        '
        'mnu_File_Resize
        '
        Me.mnu_File_Resize.Image = CType(ImageResources.GetBitmap088(), System.Drawing.Image)
        Me.mnu_File_Resize.Name = "mnu_File_Resize"
        Me.mnu_File_Resize.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnu_File_Resize.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Resize.Text = "Resize content box area"
        Me.mnu_File_Resize.Visible = False
        '
        'mnu_File_ToFav
        '
        Me.mnu_File_ToFav.Image = CType(ImageResources.GetBitmap066(), System.Drawing.Image)
        Me.mnu_File_ToFav.Name = "mnu_File_ToFav"
        Me.mnu_File_ToFav.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnu_File_ToFav.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_ToFav.Text = "Link to Favorites"
        Me.mnu_File_ToFav.Visible = False
        '
        'mnu_File_ToJunk
        '
        Me.mnu_File_ToJunk.Image = CType(ImageResources.GetBitmap069(), System.Drawing.Image)
        Me.mnu_File_ToJunk.Name = "mnu_File_ToJunk"
        Me.mnu_File_ToJunk.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnu_File_ToJunk.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_ToJunk.Text = "Send to Recycle Bin"
        Me.mnu_File_ToJunk.Visible = False
        '
        'mnu_File_ToDir
        '
        Me.mnu_File_ToDir.Image = CType(ImageResources.GetBitmap071(), System.Drawing.Image)
        Me.mnu_File_ToDir.Name = "mnu_File_ToDir"
        Me.mnu_File_ToDir.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnu_File_ToDir.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_ToDir.Text = "Content"
        Me.mnu_File_ToDir.Visible = False
        '
        'mnu_File_Sep_2
        '
        Me.mnu_File_Sep_2.Name = "mnu_File_Sep_2"
        Me.mnu_File_Sep_2.Size = New System.Drawing.Size(275, 6)
        Me.mnu_File_Sep_2.Visible = False
        '
        'mnu_File_Cut
        '
        Me.mnu_File_Cut.Image = CType(ImageResources.GetBitmap063(), System.Drawing.Image)
        Me.mnu_File_Cut.Name = "mnu_File_Cut"
        Me.mnu_File_Cut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnu_File_Cut.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Cut.Text = "Cut"
        Me.mnu_File_Cut.Visible = False
        '
        'mnu_File_Paste
        '
        Me.mnu_File_Paste.Image = CType(ImageResources.GetBitmap073(), System.Drawing.Image)
        Me.mnu_File_Paste.Name = "mnu_File_Paste"
        Me.mnu_File_Paste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnu_File_Paste.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Paste.Text = "Paste"
        Me.mnu_File_Paste.Visible = False
        '
        'mnu_File_Sep_3
        '
        Me.mnu_File_Sep_3.Name = "mnu_File_Sep_3"
        Me.mnu_File_Sep_3.Size = New System.Drawing.Size(275, 6)
        Me.mnu_File_Sep_3.Visible = False
        '
        'mnu_File_Rename
        '
        Me.mnu_File_Rename.Image = CType(ImageResources.GetBitmap138(), System.Drawing.Image)
        Me.mnu_File_Rename.Name = "mnu_File_Rename"
        Me.mnu_File_Rename.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnu_File_Rename.Size = New System.Drawing.Size(278, 22)
        Me.mnu_File_Rename.Text = "Rename"
        Me.mnu_File_Rename.Visible = False
        '
        'FileBrowserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Controls.Add(Me.lvw_File)
        Me.Name = "Theme_Links"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Size = New System.Drawing.Size(328, 415)
        Me.mnu_File.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvw_File As System.Windows.Forms.ListView
    Friend WithEvents mnu_File As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnu_File_SelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Hover As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_ToFav As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_ToJunk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_File_Sep_1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_File_ToDir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Sep_2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_File_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Sep_3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_File_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Rename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Sep_4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_File_Tab2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Tab1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Suspend_Hover As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_File_Resize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_OpenExplorer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_file_SaveFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_File_Find As System.Windows.Forms.ToolStripMenuItem

End Class
