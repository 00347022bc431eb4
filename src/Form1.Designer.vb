<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabOEM = New System.Windows.Forms.TabPage()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.lstOEMS = New System.Windows.Forms.ListBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.txtHours = New System.Windows.Forms.TextBox()
        Me.lblHours = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.txtMan = New System.Windows.Forms.TextBox()
        Me.lblMan = New System.Windows.Forms.Label()
        Me.pbxLogo = New System.Windows.Forms.PictureBox()
        Me.tabContext = New System.Windows.Forms.TabPage()
        Me.btnReload2 = New System.Windows.Forms.Button()
        Me.btnUpdate2 = New System.Windows.Forms.Button()
        Me.lblContext = New System.Windows.Forms.Label()
        Me.cbxlstCXM = New System.Windows.Forms.CheckedListBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.tabOEM.SuspendLayout()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabContext.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabOEM)
        Me.TabControl1.Controls.Add(Me.tabContext)
        Me.TabControl1.Location = New System.Drawing.Point(12, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(403, 386)
        Me.TabControl1.TabIndex = 0
        '
        'tabOEM
        '
        Me.tabOEM.Controls.Add(Me.btnReload)
        Me.tabOEM.Controls.Add(Me.lstOEMS)
        Me.tabOEM.Controls.Add(Me.btnUpdate)
        Me.tabOEM.Controls.Add(Me.txtModel)
        Me.tabOEM.Controls.Add(Me.lblModel)
        Me.tabOEM.Controls.Add(Me.txtHours)
        Me.tabOEM.Controls.Add(Me.lblHours)
        Me.tabOEM.Controls.Add(Me.txtURL)
        Me.tabOEM.Controls.Add(Me.lblURL)
        Me.tabOEM.Controls.Add(Me.txtPhone)
        Me.tabOEM.Controls.Add(Me.lblPhone)
        Me.tabOEM.Controls.Add(Me.txtMan)
        Me.tabOEM.Controls.Add(Me.lblMan)
        Me.tabOEM.Controls.Add(Me.pbxLogo)
        Me.tabOEM.Location = New System.Drawing.Point(4, 22)
        Me.tabOEM.Name = "tabOEM"
        Me.tabOEM.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOEM.Size = New System.Drawing.Size(395, 360)
        Me.tabOEM.TabIndex = 0
        Me.tabOEM.Text = "OEM Info"
        Me.tabOEM.UseVisualStyleBackColor = True
        '
        'btnReload
        '
        Me.btnReload.Location = New System.Drawing.Point(84, 334)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(75, 23)
        Me.btnReload.TabIndex = 10
        Me.btnReload.Text = "Reload"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'lstOEMS
        '
        Me.lstOEMS.Enabled = False
        Me.lstOEMS.FormattingEnabled = True
        Me.lstOEMS.Items.AddRange(New Object() {"Acer", "Advent", "Alienware", "ASRock", "Asus", "BenQ", "Casper", "Compaq", "Dell", "Emachines", "Exper", "Founder", "FSC", "Fujitsu", "Gateway", "Gigabyte", "Haier", "Hasee", "HCL", "Hedy", "HP", "Hppro", "IBM", "Jooyon", "Lenovo", "LG", "Medion", "MSI", "NEC", "Nokia", "PBell", "Quanmax", "Samsung", "Sony", "Tongfang", "Tosa", "Tosc", "Tosq", "Toshiba", "Tosi", "Tosq", "Trigem", "Viliv", "Vmware", "Wortmann"})
        Me.lstOEMS.Location = New System.Drawing.Point(6, 165)
        Me.lstOEMS.Name = "lstOEMS"
        Me.lstOEMS.Size = New System.Drawing.Size(141, 160)
        Me.lstOEMS.TabIndex = 12
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(3, 334)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 9
        Me.btnUpdate.Text = "Update Info"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(153, 178)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(230, 20)
        Me.txtModel.TabIndex = 11
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(153, 162)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(56, 13)
        Me.lblModel.TabIndex = 10
        Me.lblModel.Text = "PC Model:"
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(153, 139)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(230, 20)
        Me.txtHours.TabIndex = 8
        '
        'lblHours
        '
        Me.lblHours.AutoSize = True
        Me.lblHours.Location = New System.Drawing.Point(153, 123)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(78, 13)
        Me.lblHours.TabIndex = 7
        Me.lblHours.Text = "Support Hours:"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(153, 100)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(230, 20)
        Me.txtURL.TabIndex = 6
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(153, 84)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(72, 13)
        Me.lblURL.TabIndex = 5
        Me.lblURL.Text = "Support URL:"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(153, 61)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(230, 20)
        Me.txtPhone.TabIndex = 4
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(153, 45)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(81, 13)
        Me.lblPhone.TabIndex = 3
        Me.lblPhone.Text = "Support Phone:"
        '
        'txtMan
        '
        Me.txtMan.Location = New System.Drawing.Point(156, 22)
        Me.txtMan.Name = "txtMan"
        Me.txtMan.Size = New System.Drawing.Size(230, 20)
        Me.txtMan.TabIndex = 2
        '
        'lblMan
        '
        Me.lblMan.AutoSize = True
        Me.lblMan.Location = New System.Drawing.Point(153, 6)
        Me.lblMan.Name = "lblMan"
        Me.lblMan.Size = New System.Drawing.Size(73, 13)
        Me.lblMan.TabIndex = 1
        Me.lblMan.Text = "Manufacturer:"
        '
        'pbxLogo
        '
        Me.pbxLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxLogo.Location = New System.Drawing.Point(6, 6)
        Me.pbxLogo.Name = "pbxLogo"
        Me.pbxLogo.Size = New System.Drawing.Size(141, 153)
        Me.pbxLogo.TabIndex = 0
        Me.pbxLogo.TabStop = False
        '
        'tabContext
        '
        Me.tabContext.Controls.Add(Me.btnReload2)
        Me.tabContext.Controls.Add(Me.btnUpdate2)
        Me.tabContext.Controls.Add(Me.lblContext)
        Me.tabContext.Controls.Add(Me.cbxlstCXM)
        Me.tabContext.Location = New System.Drawing.Point(4, 22)
        Me.tabContext.Name = "tabContext"
        Me.tabContext.Padding = New System.Windows.Forms.Padding(3)
        Me.tabContext.Size = New System.Drawing.Size(395, 360)
        Me.tabContext.TabIndex = 1
        Me.tabContext.Text = "Other Tweaks"
        Me.tabContext.UseVisualStyleBackColor = True
        '
        'btnReload2
        '
        Me.btnReload2.Location = New System.Drawing.Point(84, 334)
        Me.btnReload2.Name = "btnReload2"
        Me.btnReload2.Size = New System.Drawing.Size(75, 23)
        Me.btnReload2.TabIndex = 11
        Me.btnReload2.Text = "Reload"
        Me.btnReload2.UseVisualStyleBackColor = True
        '
        'btnUpdate2
        '
        Me.btnUpdate2.Location = New System.Drawing.Point(3, 334)
        Me.btnUpdate2.Name = "btnUpdate2"
        Me.btnUpdate2.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate2.TabIndex = 4
        Me.btnUpdate2.Text = "Update Info"
        Me.btnUpdate2.UseVisualStyleBackColor = True
        '
        'lblContext
        '
        Me.lblContext.AutoSize = True
        Me.lblContext.Location = New System.Drawing.Point(6, 9)
        Me.lblContext.Name = "lblContext"
        Me.lblContext.Size = New System.Drawing.Size(104, 13)
        Me.lblContext.TabIndex = 1
        Me.lblContext.Text = "Context Menu Items:"
        '
        'cbxlstCXM
        '
        Me.cbxlstCXM.CheckOnClick = True
        Me.cbxlstCXM.FormattingEnabled = True
        Me.cbxlstCXM.Items.AddRange(New Object() {"Copy To/Move To", "Empty Recycling Bin Desktop", "Open Command Prompt Here", "Open With Notepad"})
        Me.cbxlstCXM.Location = New System.Drawing.Point(6, 25)
        Me.cbxlstCXM.Name = "cbxlstCXM"
        Me.cbxlstCXM.Size = New System.Drawing.Size(168, 94)
        Me.cbxlstCXM.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(427, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(92, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuAbout.Text = "&About"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 423)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Win7 Tweaker"
        Me.TabControl1.ResumeLayout(False)
        Me.tabOEM.ResumeLayout(False)
        Me.tabOEM.PerformLayout()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabContext.ResumeLayout(False)
        Me.tabContext.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabOEM As System.Windows.Forms.TabPage
    Friend WithEvents pbxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents tabContext As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtMan As System.Windows.Forms.TextBox
    Friend WithEvents lblMan As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents lstOEMS As System.Windows.Forms.ListBox
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents lblContext As System.Windows.Forms.Label
    Friend WithEvents cbxlstCXM As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnUpdate2 As System.Windows.Forms.Button
    Friend WithEvents btnReload2 As System.Windows.Forms.Button

End Class
