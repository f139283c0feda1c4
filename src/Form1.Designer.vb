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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.aboutBtn = New System.Windows.Forms.Button
        Me.manualBtn = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.netViewBtn = New System.Windows.Forms.Button
        Me.supportLink = New System.Windows.Forms.LinkLabel
        Me.passTxt = New System.Windows.Forms.TextBox
        Me.wnameTxt = New System.Windows.Forms.TextBox
        Me.viewBtn = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowAlvitecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutAlvitecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.startBtn = New System.Windows.Forms.Button
        Me.closeBtn = New System.Windows.Forms.Button
        Me.minBtn = New System.Windows.Forms.Button
        Me.refreshBtn = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.intStatusLbl = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.statusLbl = New System.Windows.Forms.Label
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'aboutBtn
        '
        Me.aboutBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aboutBtn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.aboutBtn.Location = New System.Drawing.Point(171, 251)
        Me.aboutBtn.Name = "aboutBtn"
        Me.aboutBtn.Size = New System.Drawing.Size(105, 25)
        Me.aboutBtn.TabIndex = 23
        Me.aboutBtn.Text = "حول البرنامج"
        Me.aboutBtn.UseVisualStyleBackColor = True
        '
        'manualBtn
        '
        Me.manualBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.manualBtn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.manualBtn.Location = New System.Drawing.Point(171, 220)
        Me.manualBtn.Name = "manualBtn"
        Me.manualBtn.Size = New System.Drawing.Size(105, 25)
        Me.manualBtn.TabIndex = 22
        Me.manualBtn.Text = "دليل المستخدم"
        Me.manualBtn.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Image = My.Resources.Resources.help
        Me.Label5.Location = New System.Drawing.Point(196, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 16)
        Me.Label5.TabIndex = 33
        '
        'netViewBtn
        '
        Me.netViewBtn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.netViewBtn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.netViewBtn.Location = New System.Drawing.Point(18, 152)
        Me.netViewBtn.Name = "netViewBtn"
        Me.netViewBtn.Size = New System.Drawing.Size(270, 25)
        Me.netViewBtn.TabIndex = 20
        Me.netViewBtn.Text = "عرض اتصالات الشبكة لتطبيق إعدادات مشاركة الانترنت"
        Me.netViewBtn.UseVisualStyleBackColor = True
        '
        'supportLink
        '
        Me.supportLink.AutoSize = True
        Me.supportLink.BackColor = System.Drawing.Color.Transparent
        Me.supportLink.LinkColor = System.Drawing.Color.SteelBlue
        Me.supportLink.Location = New System.Drawing.Point(213, 281)
        Me.supportLink.Name = "supportLink"
        Me.supportLink.Size = New System.Drawing.Size(64, 13)
        Me.supportLink.TabIndex = 24
        Me.supportLink.TabStop = True
        Me.supportLink.Text = "الدعم الفني"
        Me.ToolTip1.SetToolTip(Me.supportLink, "اطلب الدعم الفني من موقع DorsaBex")
        Me.supportLink.VisitedLinkColor = System.Drawing.Color.DimGray
        '
        'passTxt
        '
        Me.passTxt.Location = New System.Drawing.Point(102, 121)
        Me.passTxt.MaxLength = 63
        Me.passTxt.Name = "passTxt"
        Me.passTxt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.passTxt.Size = New System.Drawing.Size(105, 20)
        Me.passTxt.TabIndex = 18
        '
        'wnameTxt
        '
        Me.wnameTxt.Location = New System.Drawing.Point(27, 91)
        Me.wnameTxt.MaxLength = 32
        Me.wnameTxt.Name = "wnameTxt"
        Me.wnameTxt.Size = New System.Drawing.Size(180, 20)
        Me.wnameTxt.TabIndex = 17
        '
        'viewBtn
        '
        Me.viewBtn.BackColor = System.Drawing.Color.Transparent
        Me.viewBtn.FlatAppearance.BorderSize = 0
        Me.viewBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.viewBtn.Location = New System.Drawing.Point(24, 120)
        Me.viewBtn.Name = "viewBtn"
        Me.viewBtn.Size = New System.Drawing.Size(40, 21)
        Me.viewBtn.TabIndex = 19
        Me.viewBtn.Text = "عرض"
        Me.viewBtn.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(220, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "كلمة المرور"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(213, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "اسم الشبكة"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Image = My.Resources.Resources.settings
        Me.Label1.Location = New System.Drawing.Point(189, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 21)
        Me.Label1.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Image = My.Resources.Resources.status1
        Me.Label4.Location = New System.Drawing.Point(160, 308)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 19)
        Me.Label4.TabIndex = 25
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowAlvitecToolStripMenuItem, Me.ToolStripSeparator1, Me.SupportToolStripMenuItem, Me.AboutAlvitecToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 126)
        '
        'ShowAlvitecToolStripMenuItem
        '
        Me.ShowAlvitecToolStripMenuItem.Name = "ShowAlvitecToolStripMenuItem"
        Me.ShowAlvitecToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ShowAlvitecToolStripMenuItem.Text = "إظهار Aldatra"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(133, 6)
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SupportToolStripMenuItem.Text = "الدعم الفني"
        '
        'AboutAlvitecToolStripMenuItem
        '
        Me.AboutAlvitecToolStripMenuItem.Name = "AboutAlvitecToolStripMenuItem"
        Me.AboutAlvitecToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.AboutAlvitecToolStripMenuItem.Text = "حول البرنامج"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.HelpToolStripMenuItem.Text = "مساعدة"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(133, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ExitToolStripMenuItem.Text = "خروج"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Aldatra"
        Me.NotifyIcon1.Visible = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = My.Resources.Resources.logo
        Me.PictureBox1.Location = New System.Drawing.Point(255, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'startBtn
        '
        Me.startBtn.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.startBtn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.startBtn.Location = New System.Drawing.Point(18, 321)
        Me.startBtn.Name = "startBtn"
        Me.startBtn.Size = New System.Drawing.Size(102, 27)
        Me.startBtn.TabIndex = 26
        Me.startBtn.Text = "تشغيل الشبكة"
        Me.startBtn.UseVisualStyleBackColor = True
        '
        'closeBtn
        '
        Me.closeBtn.BackColor = System.Drawing.Color.White
        Me.closeBtn.FlatAppearance.BorderSize = 0
        Me.closeBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.closeBtn.Image = My.Resources.Resources.close20
        Me.closeBtn.Location = New System.Drawing.Point(12, 19)
        Me.closeBtn.Name = "closeBtn"
        Me.closeBtn.Size = New System.Drawing.Size(20, 20)
        Me.closeBtn.TabIndex = 29
        Me.closeBtn.UseVisualStyleBackColor = False
        '
        'minBtn
        '
        Me.minBtn.AccessibleDescription = ""
        Me.minBtn.BackColor = System.Drawing.Color.White
        Me.minBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.minBtn.FlatAppearance.BorderSize = 0
        Me.minBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.minBtn.Image = My.Resources.Resources.minB2
        Me.minBtn.Location = New System.Drawing.Point(38, 19)
        Me.minBtn.Name = "minBtn"
        Me.minBtn.Size = New System.Drawing.Size(20, 20)
        Me.minBtn.TabIndex = 28
        Me.minBtn.UseVisualStyleBackColor = False
        '
        'refreshBtn
        '
        Me.refreshBtn.BackColor = System.Drawing.Color.White
        Me.refreshBtn.FlatAppearance.BorderSize = 0
        Me.refreshBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.refreshBtn.Image = My.Resources.Resources.refresh
        Me.refreshBtn.Location = New System.Drawing.Point(269, 307)
        Me.refreshBtn.Name = "refreshBtn"
        Me.refreshBtn.Size = New System.Drawing.Size(20, 20)
        Me.refreshBtn.TabIndex = 35
        Me.refreshBtn.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(238, 347)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "الانترنت:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'intStatusLbl
        '
        Me.intStatusLbl.BackColor = System.Drawing.Color.White
        Me.intStatusLbl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intStatusLbl.ForeColor = System.Drawing.Color.OrangeRed
        Me.intStatusLbl.Location = New System.Drawing.Point(130, 343)
        Me.intStatusLbl.Name = "intStatusLbl"
        Me.intStatusLbl.Size = New System.Drawing.Size(106, 19)
        Me.intStatusLbl.TabIndex = 41
        Me.intStatusLbl.Text = "غير متصل"
        Me.intStatusLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(238, 328)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Aldatra:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statusLbl
        '
        Me.statusLbl.BackColor = System.Drawing.Color.White
        Me.statusLbl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusLbl.ForeColor = System.Drawing.Color.SteelBlue
        Me.statusLbl.Location = New System.Drawing.Point(131, 324)
        Me.statusLbl.Name = "statusLbl"
        Me.statusLbl.Size = New System.Drawing.Size(106, 20)
        Me.statusLbl.TabIndex = 39
        Me.statusLbl.Text = "غير متصل"
        Me.statusLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AcceptButton = Me.startBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.background_m_ar
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CancelButton = Me.minBtn
        Me.ClientSize = New System.Drawing.Size(305, 370)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.intStatusLbl)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.statusLbl)
        Me.Controls.Add(Me.refreshBtn)
        Me.Controls.Add(Me.aboutBtn)
        Me.Controls.Add(Me.manualBtn)
        Me.Controls.Add(Me.netViewBtn)
        Me.Controls.Add(Me.supportLink)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.passTxt)
        Me.Controls.Add(Me.wnameTxt)
        Me.Controls.Add(Me.viewBtn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.startBtn)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.closeBtn)
        Me.Controls.Add(Me.minBtn)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "Aldatra"
        Me.TopMost = True
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents aboutBtn As System.Windows.Forms.Button
    Friend WithEvents manualBtn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents netViewBtn As System.Windows.Forms.Button
    Friend WithEvents supportLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents passTxt As System.Windows.Forms.TextBox
    Friend WithEvents wnameTxt As System.Windows.Forms.TextBox
    Friend WithEvents viewBtn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowAlvitecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutAlvitecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents startBtn As System.Windows.Forms.Button
    Friend WithEvents closeBtn As System.Windows.Forms.Button
    Friend WithEvents minBtn As System.Windows.Forms.Button
    Friend WithEvents refreshBtn As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents intStatusLbl As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents statusLbl As System.Windows.Forms.Label

End Class
