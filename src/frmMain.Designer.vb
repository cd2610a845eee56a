Namespace ScoopTheWeb

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class frmMain
        Inherits System.Windows.Forms.Form

        'Form overrides dispose to clean up the component list.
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

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Me.TopPanel = New System.Windows.Forms.FlowLayoutPanel
            Me.lbl_SavePage = New System.Windows.Forms.Label
            Me.txt_SavePage = New System.Windows.Forms.TextBox
            Me.SearchType = New System.Windows.Forms.ComboBox
            Me.txt_DragDrop = New System.Windows.Forms.TextBox
            Me.cmd_Activation = New System.Windows.Forms.Button
            Me.MainSplit = New System.Windows.Forms.SplitContainer
            Me.lvw_Dir = New System.Windows.Forms.ListView
            Me.WorkSplit = New System.Windows.Forms.SplitContainer
            Me.FileBrowser = New FileBrowserControl
            Me.ViewTabs = New System.Windows.Forms.TabControl
            Me.WebPanel = New ViewPage("Web", AppSettings.ViewMode.Web)
            Me.WebStackPanel = New ViewPage("Web Stack", AppSettings.ViewMode.WebStack)
            Me.SearchPanel = New ViewPage("Search", AppSettings.ViewMode.Search)
            Me.TextSplit = New System.Windows.Forms.SplitContainer
            Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
            Me.PageTurner1 = New PageTurner
            Me.EditorToolbar1 = New EditorToolbar
            Me.OpenWithPanel1 = New OpenWithPanel
            Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
            Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
            Me.KeyStateLabel = New System.Windows.Forms.ToolStripStatusLabel
            Me.ActivationView1 = New ActivationView
            Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
            Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
            Me.TopPanel.SuspendLayout()
            Me.MainSplit.Panel1.SuspendLayout()
            Me.MainSplit.Panel2.SuspendLayout()
            Me.MainSplit.SuspendLayout()
            Me.WorkSplit.Panel1.SuspendLayout()
            Me.WorkSplit.Panel2.SuspendLayout()
            Me.WorkSplit.SuspendLayout()
            Me.ViewTabs.SuspendLayout()
            Me.TextSplit.Panel1.SuspendLayout()
            Me.TextSplit.Panel2.SuspendLayout()
            Me.TextSplit.SuspendLayout()
            Me.StatusStrip1.SuspendLayout()
            Me.SuspendLayout()
            '
            'TopPanel
            '
            Me.TopPanel.Controls.Add(Me.lbl_SavePage)
            Me.TopPanel.Controls.Add(Me.txt_SavePage)
            Me.TopPanel.Controls.Add(Me.SearchType)
            Me.TopPanel.Controls.Add(Me.txt_DragDrop)
            Me.TopPanel.Controls.Add(Me.cmd_Activation)
            Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
            Me.TopPanel.Name = "TopPanel"
            Me.TopPanel.Size = New System.Drawing.Size(1000, 32)
            '
            'lbl_SavePage
            '
            Me.lbl_SavePage.AutoSize = True
            Me.lbl_SavePage.Margin = New System.Windows.Forms.Padding(3, 8, 0, 0)
            Me.lbl_SavePage.Name = "lbl_SavePage"
            Me.lbl_SavePage.Text = "Web page:"
            '
            'txt_SavePage
            '
            Me.txt_SavePage.Name = "txt_SavePage"
            Me.txt_SavePage.Size = New System.Drawing.Size(380, 20)
            '
            'SearchType
            '
            Me.SearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.SearchType.Items.AddRange(New Object() {"Web", "Images", "News", "Videos", "Blogs", "Files"})
            Me.SearchType.Name = "SearchType"
            Me.SearchType.Size = New System.Drawing.Size(110, 21)
            '
            'txt_DragDrop
            '
            Me.txt_DragDrop.Name = "txt_DragDrop"
            Me.txt_DragDrop.ReadOnly = True
            Me.txt_DragDrop.Size = New System.Drawing.Size(200, 20)
            '
            'cmd_Activation
            '
            Me.cmd_Activation.AutoSize = True
            Me.cmd_Activation.Name = "cmd_Activation"
            Me.cmd_Activation.Text = "Activation..."
            '
            'MainSplit
            '
            Me.MainSplit.Dock = System.Windows.Forms.DockStyle.Fill
            Me.MainSplit.Name = "MainSplit"
            Me.MainSplit.Panel1.Controls.Add(Me.lvw_Dir)
            Me.MainSplit.Panel2.Controls.Add(Me.WorkSplit)
            Me.MainSplit.Size = New System.Drawing.Size(1000, 646)
            Me.MainSplit.SplitterDistance = 180
            '
            'lvw_Dir
            '
            Me.lvw_Dir.AllowDrop = True
            Me.lvw_Dir.Columns.Add("Folders", 170)
            Me.lvw_Dir.Columns.Add("Id", 0)
            Me.lvw_Dir.Dock = System.Windows.Forms.DockStyle.Fill
            Me.lvw_Dir.FullRowSelect = True
            Me.lvw_Dir.HideSelection = False
            Me.lvw_Dir.MultiSelect = False
            Me.lvw_Dir.Name = "lvw_Dir"
            Me.lvw_Dir.View = System.Windows.Forms.View.Details
            '
            'WorkSplit
            '
            Me.WorkSplit.Dock = System.Windows.Forms.DockStyle.Fill
            Me.WorkSplit.Name = "WorkSplit"
            Me.WorkSplit.Orientation = System.Windows.Forms.Orientation.Horizontal
            Me.WorkSplit.Panel1.Controls.Add(Me.FileBrowser)
            Me.WorkSplit.Panel1.Controls.Add(Me.ViewTabs)
            Me.WorkSplit.Panel2.Controls.Add(Me.TextSplit)
            Me.WorkSplit.Size = New System.Drawing.Size(816, 646)
            Me.WorkSplit.SplitterDistance = 320
            '
            'FileBrowser
            '
            Me.FileBrowser.Dock = System.Windows.Forms.DockStyle.Fill
            Me.FileBrowser.Name = "FileBrowser"
            '
            'ViewTabs
            '
            Me.ViewTabs.Controls.Add(Me.WebPanel)
            Me.ViewTabs.Controls.Add(Me.WebStackPanel)
            Me.ViewTabs.Controls.Add(Me.SearchPanel)
            Me.ViewTabs.Dock = System.Windows.Forms.DockStyle.Top
            Me.ViewTabs.Name = "ViewTabs"
            Me.ViewTabs.Size = New System.Drawing.Size(816, 56)
            '
            'TextSplit
            '
            Me.TextSplit.Dock = System.Windows.Forms.DockStyle.Fill
            Me.TextSplit.Name = "TextSplit"
            Me.TextSplit.Panel1.Controls.Add(Me.RichTextBox1)
            Me.TextSplit.Panel1.Controls.Add(Me.PageTurner1)
            Me.TextSplit.Panel1.Controls.Add(Me.EditorToolbar1)
            Me.TextSplit.Panel2.Controls.Add(Me.OpenWithPanel1)
            Me.TextSplit.Size = New System.Drawing.Size(816, 322)
            Me.TextSplit.SplitterDistance = 380
            '
            'RichTextBox1
            '
            Me.RichTextBox1.BackColor = AppSettings.TextBackColor
            Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.RichTextBox1.ForeColor = System.Drawing.Color.White
            Me.RichTextBox1.HideSelection = False
            Me.RichTextBox1.Name = "RichTextBox1"
            '
            'PageTurner1
            '
            Me.PageTurner1.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.PageTurner1.Name = "PageTurner1"
            Me.PageTurner1.Size = New System.Drawing.Size(380, 22)
            '
            'EditorToolbar1
            '
            Me.EditorToolbar1.Dock = System.Windows.Forms.DockStyle.Top
            Me.EditorToolbar1.Name = "EditorToolbar1"
            Me.EditorToolbar1.Size = New System.Drawing.Size(380, 40)
            '
            'OpenWithPanel1
            '
            Me.OpenWithPanel1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.OpenWithPanel1.Name = "OpenWithPanel1"
            '
            'StatusStrip1
            '
            Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.KeyStateLabel})
            Me.StatusStrip1.Name = "StatusStrip1"
            '
            'StatusLabel
            '
            Me.StatusLabel.Name = "StatusLabel"
            Me.StatusLabel.Spring = True
            Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'KeyStateLabel
            '
            Me.KeyStateLabel.Name = "KeyStateLabel"
            Me.KeyStateLabel.Text = "Transfers move"
            '
            'ActivationView1
            '
            Me.ActivationView1.Anchor = System.Windows.Forms.AnchorStyles.None
            Me.ActivationView1.Location = New System.Drawing.Point(257, 80)
            Me.ActivationView1.Name = "ActivationView1"
            Me.ActivationView1.Visible = False
            '
            'PrintPreviewDialog1
            '
            Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
            '
            'frmMain
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(1000, 700)
            Me.Controls.Add(Me.ActivationView1)
            Me.Controls.Add(Me.MainSplit)
            Me.Controls.Add(Me.TopPanel)
            Me.Controls.Add(Me.StatusStrip1)
            Me.Name = "frmMain"
            Me.Text = Title
            Me.TopPanel.ResumeLayout(False)
            Me.TopPanel.PerformLayout()
            Me.MainSplit.Panel1.ResumeLayout(False)
            Me.MainSplit.Panel2.ResumeLayout(False)
            Me.MainSplit.ResumeLayout(False)
            Me.WorkSplit.Panel1.ResumeLayout(False)
            Me.WorkSplit.Panel2.ResumeLayout(False)
            Me.WorkSplit.ResumeLayout(False)
            Me.ViewTabs.ResumeLayout(False)
            Me.TextSplit.Panel1.ResumeLayout(False)
            Me.TextSplit.Panel2.ResumeLayout(False)
            Me.TextSplit.ResumeLayout(False)
            Me.StatusStrip1.ResumeLayout(False)
            Me.StatusStrip1.PerformLayout()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents TopPanel As System.Windows.Forms.FlowLayoutPanel
        Friend WithEvents lbl_SavePage As System.Windows.Forms.Label
        Friend WithEvents txt_SavePage As System.Windows.Forms.TextBox
        Friend WithEvents SearchType As System.Windows.Forms.ComboBox
        Friend WithEvents txt_DragDrop As System.Windows.Forms.TextBox
        Friend WithEvents cmd_Activation As System.Windows.Forms.Button
        Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
        Friend WithEvents lvw_Dir As System.Windows.Forms.ListView
        Friend WithEvents WorkSplit As System.Windows.Forms.SplitContainer
        Friend WithEvents FileBrowser As FileBrowserControl
        Friend WithEvents ViewTabs As System.Windows.Forms.TabControl
        Friend WithEvents WebPanel As ViewPage
        Friend WithEvents WebStackPanel As ViewPage
        Friend WithEvents SearchPanel As ViewPage
        Friend WithEvents TextSplit As System.Windows.Forms.SplitContainer
        Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
        Friend WithEvents PageTurner1 As PageTurner
        Friend WithEvents EditorToolbar1 As EditorToolbar
        Friend WithEvents OpenWithPanel1 As OpenWithPanel
        Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
        Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
        Friend WithEvents KeyStateLabel As System.Windows.Forms.ToolStripStatusLabel
        Friend WithEvents ActivationView1 As ActivationView
        Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
        Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog

    End Class

End Namespace
