<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivationView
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
        Me.components = New System.ComponentModel.Container()
        Me.StepOnePanel = New StyledPanel()
        Me.ActivateButton = New ImageButton()
        Me.ScoopTheWebPicture = New System.Windows.Forms.PictureBox()
        Me.ActivationBrowser = New System.Windows.Forms.WebBrowser()
        Me.OkButton = New ImageButton()
        Me.WaitForConnectionPanel = New System.Windows.Forms.Panel()
        Me.ActiveConnectionLabel = New System.Windows.Forms.Label()
        Me.ConnectionPicture = New System.Windows.Forms.PictureBox()
        Me.ConnectionFailedLabel = New System.Windows.Forms.Label()
        Me.ActDoActButton = New ImageButton()
        Me.StepTwoPanel = New System.Windows.Forms.Panel()
        Me.ActStepOneLabel = New System.Windows.Forms.Label()
        Me.ActivationStepOneLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.ActivationPanel = New System.Windows.Forms.Panel()
        Me.SubscriptionEndsLabel = New System.Windows.Forms.Label()
        Me.ActivatedProductLabel = New System.Windows.Forms.Label()
        Me.ActStepThreeLabel = New System.Windows.Forms.Label()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.EmailCheckBox = New System.Windows.Forms.CheckBox()
        Me.KeyInvalidLabel = New System.Windows.Forms.Label()
        Me.KeyTextBox = New System.Windows.Forms.TextBox()
        Me.ActivationStepThreeLabel = New System.Windows.Forms.Label()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.ActivationStepFourLabel = New System.Windows.Forms.Label()
        Me.CopyrightLabel = New System.Windows.Forms.Label()
        Me.StepOnePanel.SuspendLayout()
        CType(Me.ScoopTheWebPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WaitForConnectionPanel.SuspendLayout()
        CType(Me.ConnectionPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StepTwoPanel.SuspendLayout()
        Me.ActivationPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'StepOnePanel
        '
        Me.StepOnePanel.BackColor = System.Drawing.Color.Transparent
        Me.StepOnePanel.Controls.Add(Me.ActivateButton)
        Me.StepOnePanel.Controls.Add(Me.ScoopTheWebPicture)
        Me.StepOnePanel.Controls.Add(Me.ActivationBrowser)
        Me.StepOnePanel.Controls.Add(Me.OkButton)
        Me.StepOnePanel.Controls.Add(Me.WaitForConnectionPanel)
        Me.StepOnePanel.Controls.Add(Me.ActDoActButton)
        Me.StepOnePanel.Controls.Add(Me.StepTwoPanel)
        Me.StepOnePanel.Controls.Add(Me.ActivationPanel)
        Me.StepOnePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StepOnePanel.Location = New System.Drawing.Point(0, 0)
        Me.StepOnePanel.Name = "StepOnePanel"
        Me.StepOnePanel.Padding = New System.Windows.Forms.Padding(0, 0, 6, 6)
        Me.StepOnePanel.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.StepOnePanel.BorderColor = System.Drawing.Color.Silver
        Me.StepOnePanel.HeaderForeColor = System.Drawing.Color.White
        Me.StepOnePanel.HeaderImage = Nothing
        Me.StepOnePanel.ShadowOffset = New System.Drawing.Point(4, 4)
        Me.StepOnePanel.BorderWidth = 1
        Me.StepOnePanel.ShadowColor = System.Drawing.Color.Black
        Me.StepOnePanel.Size = New System.Drawing.Size(486, 512)
        Me.StepOnePanel.TabIndex = 80
        '
        'ActivateButton
        '
        Me.ActivateButton.BackColor = System.Drawing.Color.Transparent
        Me.ActivateButton.CausesValidation = False
        Me.ActivateButton.Image = ImageResources.GetBitmap016()
        Me.ActivateButton.Location = New System.Drawing.Point(198, 281)
        Me.ActivateButton.Name = "ActivateButton"
        Me.ActivateButton.Size = New System.Drawing.Size(84, 35)
        Me.ActivateButton.TabIndex = 4
        '
        'ScoopTheWebPicture
        '
        Me.ScoopTheWebPicture.BackColor = System.Drawing.Color.Transparent
        Me.ScoopTheWebPicture.BackgroundImage = ImageResources.GetBitmap174()
        Me.ScoopTheWebPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ScoopTheWebPicture.InitialImage = Nothing
        Me.ScoopTheWebPicture.Location = New System.Drawing.Point(0, 0)
        Me.ScoopTheWebPicture.Name = "ScoopTheWebPicture"
        Me.ScoopTheWebPicture.Size = New System.Drawing.Size(111, 100)
        Me.ScoopTheWebPicture.TabIndex = 2
        Me.ScoopTheWebPicture.TabStop = False
        '
        'ActivationBrowser
        '
        Me.ActivationBrowser.AllowWebBrowserDrop = False
        Me.ActivationBrowser.IsWebBrowserContextMenuEnabled = False
        Me.ActivationBrowser.Location = New System.Drawing.Point(14, 322)
        Me.ActivationBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.ActivationBrowser.Name = "ActivationBrowser"
        Me.ActivationBrowser.ScrollBarsEnabled = False
        Me.ActivationBrowser.Size = New System.Drawing.Size(457, 97)
        Me.ActivationBrowser.TabIndex = 3
        Me.ActivationBrowser.Url = New System.Uri("", System.UriKind.Relative)
        Me.ActivationBrowser.WebBrowserShortcutsEnabled = False
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.Color.Transparent
        Me.OkButton.CausesValidation = False
        Me.OkButton.Image = ImageResources.GetBitmap017()
        Me.OkButton.Location = New System.Drawing.Point(393, 457)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(76, 31)
        Me.OkButton.TabIndex = 2
        '
        'WaitForConnectionPanel
        '
        Me.WaitForConnectionPanel.BackColor = System.Drawing.Color.Transparent
        Me.WaitForConnectionPanel.Controls.Add(Me.ActiveConnectionLabel)
        Me.WaitForConnectionPanel.Controls.Add(Me.ConnectionPicture)
        Me.WaitForConnectionPanel.Controls.Add(Me.ConnectionFailedLabel)
        Me.WaitForConnectionPanel.Location = New System.Drawing.Point(14, 322)
        Me.WaitForConnectionPanel.Name = "WaitForConnectionPanel"
        Me.WaitForConnectionPanel.Size = New System.Drawing.Size(457, 100)
        Me.WaitForConnectionPanel.TabIndex = 17
        '
        'ActiveConnectionLabel
        '
        Me.ActiveConnectionLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ActiveConnectionLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActiveConnectionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveConnectionLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ActiveConnectionLabel.Location = New System.Drawing.Point(161, 52)
        Me.ActiveConnectionLabel.Name = "ActiveConnectionLabel"
        Me.ActiveConnectionLabel.Size = New System.Drawing.Size(283, 45)
        Me.ActiveConnectionLabel.TabIndex = 21
        Me.ActiveConnectionLabel.Text = "Activating Product"
        '
        'ConnectionPicture
        '
        Me.ConnectionPicture.BackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ConnectionPicture.BackgroundImage = ImageResources.GetBitmap014()
        Me.ConnectionPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ConnectionPicture.InitialImage = Nothing
        Me.ConnectionPicture.Location = New System.Drawing.Point(7, 13)
        Me.ConnectionPicture.Name = "ConnectionPicture"
        Me.ConnectionPicture.Size = New System.Drawing.Size(148, 67)
        Me.ConnectionPicture.TabIndex = 20
        Me.ConnectionPicture.TabStop = False
        '
        'ConnectionFailedLabel
        '
        Me.ConnectionFailedLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ConnectionFailedLabel.BackColor = System.Drawing.Color.Transparent
        Me.ConnectionFailedLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionFailedLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ConnectionFailedLabel.Location = New System.Drawing.Point(155, 13)
        Me.ConnectionFailedLabel.Name = "ConnectionFailedLabel"
        Me.ConnectionFailedLabel.Size = New System.Drawing.Size(296, 39)
        Me.ConnectionFailedLabel.TabIndex = 19
        Me.ConnectionFailedLabel.Text = "Contoso Connect"
        '
        'ActDoActButton
        '
        Me.ActDoActButton.BackColor = System.Drawing.Color.Transparent
        Me.ActDoActButton.CausesValidation = False
        Me.ActDoActButton.Image = ImageResources.GetBitmap018()
        Me.ActDoActButton.Location = New System.Drawing.Point(129, 428)
        Me.ActDoActButton.Name = "ActDoActButton"
        Me.ActDoActButton.Size = New System.Drawing.Size(77, 69)
        Me.ActDoActButton.TabIndex = 0
        '
        'StepTwoPanel
        '
        Me.StepTwoPanel.Controls.Add(Me.ActStepOneLabel)
        Me.StepTwoPanel.Controls.Add(Me.ActivationStepOneLabel)
        Me.StepTwoPanel.Controls.Add(Me.VersionLabel)
        Me.StepTwoPanel.Location = New System.Drawing.Point(14, 3)
        Me.StepTwoPanel.Name = "StepTwoPanel"
        Me.StepTwoPanel.Size = New System.Drawing.Size(469, 100)
        Me.StepTwoPanel.TabIndex = 19
        '
        'ActStepOneLabel
        '
        Me.ActStepOneLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ActStepOneLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActStepOneLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActStepOneLabel.ForeColor = System.Drawing.Color.Black
        Me.ActStepOneLabel.Location = New System.Drawing.Point(147, 0)
        Me.ActStepOneLabel.Name = "ActStepOneLabel"
        Me.ActStepOneLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActStepOneLabel.Size = New System.Drawing.Size(225, 26)
        Me.ActStepOneLabel.TabIndex = 20
        Me.ActStepOneLabel.Text = "ScoopTheWeb "
        '
        'ActivationStepOneLabel
        '
        Me.ActivationStepOneLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ActivationStepOneLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActivationStepOneLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivationStepOneLabel.ForeColor = System.Drawing.Color.Black
        Me.ActivationStepOneLabel.Location = New System.Drawing.Point(123, 66)
        Me.ActivationStepOneLabel.Name = "ActivationStepOneLabel"
        Me.ActivationStepOneLabel.Size = New System.Drawing.Size(326, 31)
        Me.ActivationStepOneLabel.TabIndex = 19
        Me.ActivationStepOneLabel.Text = "Service and Software all Rights Reserved"
        '
        'VersionLabel
        '
        Me.VersionLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.Black
        Me.VersionLabel.Location = New System.Drawing.Point(161, 35)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VersionLabel.Size = New System.Drawing.Size(175, 20)
        Me.VersionLabel.TabIndex = 13
        '
        'ActivationPanel
        '
        Me.ActivationPanel.BackColor = System.Drawing.Color.Transparent
        Me.ActivationPanel.Controls.Add(Me.SubscriptionEndsLabel)
        Me.ActivationPanel.Controls.Add(Me.ActivatedProductLabel)
        Me.ActivationPanel.Controls.Add(Me.ActStepThreeLabel)
        Me.ActivationPanel.Controls.Add(Me.EmailTextBox)
        Me.ActivationPanel.Controls.Add(Me.EmailCheckBox)
        Me.ActivationPanel.Controls.Add(Me.KeyInvalidLabel)
        Me.ActivationPanel.Controls.Add(Me.KeyTextBox)
        Me.ActivationPanel.Controls.Add(Me.ActivationStepThreeLabel)
        Me.ActivationPanel.Controls.Add(Me.NameTextBox)
        Me.ActivationPanel.Controls.Add(Me.ActivationStepFourLabel)
        Me.ActivationPanel.Controls.Add(Me.CopyrightLabel)
        Me.ActivationPanel.Location = New System.Drawing.Point(14, 109)
        Me.ActivationPanel.Name = "ActivationPanel"
        Me.ActivationPanel.Size = New System.Drawing.Size(453, 190)
        Me.ActivationPanel.TabIndex = 15
        '
        'SubscriptionEndsLabel
        '
        Me.SubscriptionEndsLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SubscriptionEndsLabel.BackColor = System.Drawing.Color.Transparent
        Me.SubscriptionEndsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubscriptionEndsLabel.ForeColor = System.Drawing.Color.Black
        Me.SubscriptionEndsLabel.Location = New System.Drawing.Point(118, 148)
        Me.SubscriptionEndsLabel.Name = "SubscriptionEndsLabel"
        Me.SubscriptionEndsLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SubscriptionEndsLabel.Size = New System.Drawing.Size(285, 20)
        Me.SubscriptionEndsLabel.TabIndex = 27
        '
        'ActivatedProductLabel
        '
        Me.ActivatedProductLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ActivatedProductLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActivatedProductLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivatedProductLabel.ForeColor = System.Drawing.Color.Black
        Me.ActivatedProductLabel.Location = New System.Drawing.Point(118, 128)
        Me.ActivatedProductLabel.Name = "ActivatedProductLabel"
        Me.ActivatedProductLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActivatedProductLabel.Size = New System.Drawing.Size(285, 20)
        Me.ActivatedProductLabel.TabIndex = 26
        Me.ActivatedProductLabel.Visible = False
        '
        'ActStepThreeLabel
        '
        Me.ActStepThreeLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ActStepThreeLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActStepThreeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActStepThreeLabel.ForeColor = System.Drawing.Color.Black
        Me.ActStepThreeLabel.Location = New System.Drawing.Point(9, 102)
        Me.ActStepThreeLabel.Name = "ActStepThreeLabel"
        Me.ActStepThreeLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ActStepThreeLabel.Size = New System.Drawing.Size(102, 20)
        Me.ActStepThreeLabel.TabIndex = 23
        Me.ActStepThreeLabel.Text = "Email Address:"
        '
        'EmailTextBox
        '
        Me.EmailTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.EmailTextBox.Location = New System.Drawing.Point(121, 101)
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(282, 20)
        Me.EmailTextBox.TabIndex = 3
        '
        'EmailCheckBox
        '
        Me.EmailCheckBox.AutoSize = True
        Me.EmailCheckBox.ForeColor = System.Drawing.Color.Black
        Me.EmailCheckBox.Location = New System.Drawing.Point(121, 80)
        Me.EmailCheckBox.Name = "EmailCheckBox"
        Me.EmailCheckBox.Size = New System.Drawing.Size(270, 17)
        Me.EmailCheckBox.TabIndex = 2
        Me.EmailCheckBox.Text = "Send Confirmation Information to the Email Below"
        Me.EmailCheckBox.UseVisualStyleBackColor = True
        '
        'KeyInvalidLabel
        '
        Me.KeyInvalidLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.KeyInvalidLabel.BackColor = System.Drawing.Color.Transparent
        Me.KeyInvalidLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyInvalidLabel.ForeColor = System.Drawing.Color.Salmon
        Me.KeyInvalidLabel.Location = New System.Drawing.Point(278, 135)
        Me.KeyInvalidLabel.Name = "KeyInvalidLabel"
        Me.KeyInvalidLabel.Size = New System.Drawing.Size(171, 19)
        Me.KeyInvalidLabel.TabIndex = 20
        '
        'KeyTextBox
        '
        Me.KeyTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.KeyTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.KeyTextBox.HideSelection = False
        Me.KeyTextBox.Location = New System.Drawing.Point(121, 54)
        Me.KeyTextBox.Name = "KeyTextBox"
        Me.KeyTextBox.Size = New System.Drawing.Size(282, 20)
        Me.KeyTextBox.TabIndex = 1
        '
        'ActivationStepThreeLabel
        '
        Me.ActivationStepThreeLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ActivationStepThreeLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActivationStepThreeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivationStepThreeLabel.ForeColor = System.Drawing.Color.Black
        Me.ActivationStepThreeLabel.Location = New System.Drawing.Point(9, 53)
        Me.ActivationStepThreeLabel.Name = "ActivationStepThreeLabel"
        Me.ActivationStepThreeLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ActivationStepThreeLabel.Size = New System.Drawing.Size(102, 20)
        Me.ActivationStepThreeLabel.TabIndex = 17
        Me.ActivationStepThreeLabel.Text = "Activation Key:"
        '
        'NameTextBox
        '
        Me.NameTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.NameTextBox.Location = New System.Drawing.Point(121, 26)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(282, 20)
        Me.NameTextBox.TabIndex = 0
        '
        'ActivationStepFourLabel
        '
        Me.ActivationStepFourLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ActivationStepFourLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActivationStepFourLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivationStepFourLabel.ForeColor = System.Drawing.Color.Black
        Me.ActivationStepFourLabel.Location = New System.Drawing.Point(12, 27)
        Me.ActivationStepFourLabel.Name = "ActivationStepFourLabel"
        Me.ActivationStepFourLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ActivationStepFourLabel.Size = New System.Drawing.Size(102, 20)
        Me.ActivationStepFourLabel.TabIndex = 14
        Me.ActivationStepFourLabel.Text = "Product Name:"
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CopyrightLabel.BackColor = System.Drawing.Color.Transparent
        Me.CopyrightLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyrightLabel.ForeColor = System.Drawing.Color.Black
        Me.CopyrightLabel.Location = New System.Drawing.Point(35, 3)
        Me.CopyrightLabel.Name = "CopyrightLabel"
        Me.CopyrightLabel.Size = New System.Drawing.Size(382, 31)
        Me.CopyrightLabel.TabIndex = 3
        Me.CopyrightLabel.Text = ""
        '
        'ActivationView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.StepOnePanel)
        Me.Name = "ActivationView"
        Me.Size = New System.Drawing.Size(486, 512)
        Me.StepOnePanel.ResumeLayout(False)
        CType(Me.ScoopTheWebPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WaitForConnectionPanel.ResumeLayout(False)
        CType(Me.ConnectionPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StepTwoPanel.ResumeLayout(False)
        Me.ActivationPanel.ResumeLayout(False)
        Me.ActivationPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ScoopTheWebPicture As System.Windows.Forms.PictureBox
    Friend WithEvents ActivationBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents ActivationPanel As System.Windows.Forms.Panel
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents ActivationStepThreeLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ActivationStepFourLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As ImageButton
    Friend WithEvents ActivateButton As ImageButton
    Friend WithEvents WaitForConnectionPanel As System.Windows.Forms.Panel
    Friend WithEvents ActiveConnectionLabel As System.Windows.Forms.Label
    Friend WithEvents ConnectionPicture As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionFailedLabel As System.Windows.Forms.Label
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeyInvalidLabel As System.Windows.Forms.Label
    Friend WithEvents ActDoActButton As ImageButton
    Friend WithEvents ActStepThreeLabel As System.Windows.Forms.Label
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ActivatedProductLabel As System.Windows.Forms.Label
    Friend WithEvents StepTwoPanel As System.Windows.Forms.Panel
    Friend WithEvents ActivationStepOneLabel As System.Windows.Forms.Label
    Friend WithEvents ActStepOneLabel As System.Windows.Forms.Label
    Friend WithEvents StepOnePanel As StyledPanel
    Friend WithEvents SubscriptionEndsLabel As System.Windows.Forms.Label
End Class
