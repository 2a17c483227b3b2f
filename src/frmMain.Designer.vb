<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtodindelay = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdstartextract = New System.Windows.Forms.Button
        Me.cmdstopextract = New System.Windows.Forms.Button
        Me.chklstmwatch = New System.Windows.Forms.CheckedListBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbrefresh = New System.Windows.Forms.Button
        Me.dgscriptinfo = New System.Windows.Forms.DataGrid
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdclear = New System.Windows.Forms.Button
        Me.rtbprocess = New System.Windows.Forms.RichTextBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuscript = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuformula = New System.Windows.Forms.ToolStripMenuItem
        Me.mnucolumn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnudate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuselectodin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnusetting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuregister = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuunregister = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuexit = New System.Windows.Forms.ToolStripMenuItem
        Me.chklstcols = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdconnect = New System.Windows.Forms.Button
        Me.cmddisconnect = New System.Windows.Forms.Button
        Me.txtport = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtserverip = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtpostinterval = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtpostURL = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdstartpost = New System.Windows.Forms.Button
        Me.cmdstoppost = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TLablel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        CType(Me.dgscriptinfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Purple
        Me.Label12.Location = New System.Drawing.Point(335, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 15)
        Me.Label12.TabIndex = 292
        Me.Label12.Text = "sec."
        '
        'txtodindelay
        '
        Me.txtodindelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtodindelay.Location = New System.Drawing.Point(270, 35)
        Me.txtodindelay.Name = "txtodindelay"
        Me.txtodindelay.Size = New System.Drawing.Size(62, 21)
        Me.txtodindelay.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Purple
        Me.Label13.Location = New System.Drawing.Point(144, 37)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 15)
        Me.Label13.TabIndex = 291
        Me.Label13.Text = "Script Refresh Rate:"
        '
        'cmdstartextract
        '
        Me.cmdstartextract.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdstartextract.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdstartextract.Location = New System.Drawing.Point(132, 58)
        Me.cmdstartextract.Name = "cmdstartextract"
        Me.cmdstartextract.Size = New System.Drawing.Size(124, 24)
        Me.cmdstartextract.TabIndex = 1
        Me.cmdstartextract.Text = "Start Extract"
        Me.cmdstartextract.UseVisualStyleBackColor = True
        '
        'cmdstopextract
        '
        Me.cmdstopextract.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdstopextract.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdstopextract.Location = New System.Drawing.Point(298, 58)
        Me.cmdstopextract.Name = "cmdstopextract"
        Me.cmdstopextract.Size = New System.Drawing.Size(124, 24)
        Me.cmdstopextract.TabIndex = 2
        Me.cmdstopextract.Text = "Stop Extract"
        Me.cmdstopextract.UseVisualStyleBackColor = True
        '
        'chklstmwatch
        '
        Me.chklstmwatch.CheckOnClick = True
        Me.chklstmwatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chklstmwatch.FormattingEnabled = True
        Me.chklstmwatch.Location = New System.Drawing.Point(532, 56)
        Me.chklstmwatch.Name = "chklstmwatch"
        Me.chklstmwatch.Size = New System.Drawing.Size(194, 84)
        Me.chklstmwatch.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Purple
        Me.Label18.Location = New System.Drawing.Point(537, 36)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 15)
        Me.Label18.TabIndex = 295
        Me.Label18.Text = "Select WatchList"
        '
        'cmbrefresh
        '
        Me.cmbrefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbrefresh.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmbrefresh.Location = New System.Drawing.Point(663, 27)
        Me.cmbrefresh.Name = "cmbrefresh"
        Me.cmbrefresh.Size = New System.Drawing.Size(63, 24)
        Me.cmbrefresh.TabIndex = 4
        Me.cmbrefresh.Text = "Refresh"
        Me.cmbrefresh.UseVisualStyleBackColor = True
        '
        'dgscriptinfo
        '
        Me.dgscriptinfo.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.dgscriptinfo.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgscriptinfo.DataMember = ""
        Me.dgscriptinfo.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgscriptinfo.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgscriptinfo.Location = New System.Drawing.Point(5, 330)
        Me.dgscriptinfo.Name = "dgscriptinfo"
        Me.dgscriptinfo.ReadOnly = True
        Me.dgscriptinfo.RowHeaderWidth = 20
        Me.dgscriptinfo.Size = New System.Drawing.Size(978, 230)
        Me.dgscriptinfo.TabIndex = 15
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'cmdclear
        '
        Me.cmdclear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdclear.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdclear.Location = New System.Drawing.Point(465, 61)
        Me.cmdclear.Name = "cmdclear"
        Me.cmdclear.Size = New System.Drawing.Size(61, 21)
        Me.cmdclear.TabIndex = 317
        Me.cmdclear.Text = "Clear Log"
        Me.cmdclear.UseVisualStyleBackColor = True
        '
        'rtbprocess
        '
        Me.rtbprocess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbprocess.Location = New System.Drawing.Point(12, 85)
        Me.rtbprocess.Name = "rtbprocess"
        Me.rtbprocess.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbprocess.Size = New System.Drawing.Size(514, 88)
        Me.rtbprocess.TabIndex = 3
        Me.rtbprocess.Text = ""
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MasterToolStripMenuItem, Me.mnusettings, Me.mnuregister, Me.mnuunregister, Me.mnuexit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(990, 24)
        Me.MenuStrip1.TabIndex = 318
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuscript, Me.mnuformula, Me.mnucolumn})
        Me.MasterToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MasterToolStripMenuItem.ForeColor = System.Drawing.Color.Brown
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.MasterToolStripMenuItem.Text = "Master"
        '
        'mnuscript
        '
        Me.mnuscript.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuscript.ForeColor = System.Drawing.Color.Brown
        Me.mnuscript.Name = "mnuscript"
        Me.mnuscript.Size = New System.Drawing.Size(218, 22)
        Me.mnuscript.Text = "Script Management"
        '
        'mnuformula
        '
        Me.mnuformula.ForeColor = System.Drawing.Color.Brown
        Me.mnuformula.Name = "mnuformula"
        Me.mnuformula.Size = New System.Drawing.Size(218, 22)
        Me.mnuformula.Text = "Formula Management"
        '
        'mnucolumn
        '
        Me.mnucolumn.ForeColor = System.Drawing.Color.Brown
        Me.mnucolumn.Name = "mnucolumn"
        Me.mnucolumn.Size = New System.Drawing.Size(218, 22)
        Me.mnucolumn.Text = "Column Names"
        '
        'mnusettings
        '
        Me.mnusettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnudate, Me.mnuselectodin, Me.mnusetting})
        Me.mnusettings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnusettings.ForeColor = System.Drawing.Color.Brown
        Me.mnusettings.Name = "mnusettings"
        Me.mnusettings.Size = New System.Drawing.Size(71, 20)
        Me.mnusettings.Text = "Settings"
        '
        'mnudate
        '
        Me.mnudate.ForeColor = System.Drawing.Color.Brown
        Me.mnudate.Name = "mnudate"
        Me.mnudate.Size = New System.Drawing.Size(209, 22)
        Me.mnudate.Text = "Future Date Setting"
        Me.mnudate.Visible = False
        '
        'mnuselectodin
        '
        Me.mnuselectodin.ForeColor = System.Drawing.Color.Brown
        Me.mnuselectodin.Name = "mnuselectodin"
        Me.mnuselectodin.Size = New System.Drawing.Size(209, 22)
        Me.mnuselectodin.Text = "Select Odin"
        '
        'mnusetting
        '
        Me.mnusetting.ForeColor = System.Drawing.Color.Brown
        Me.mnusetting.Name = "mnusetting"
        Me.mnusetting.Size = New System.Drawing.Size(209, 22)
        Me.mnusetting.Text = "Expiry Setting"
        '
        'mnuregister
        '
        Me.mnuregister.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuregister.ForeColor = System.Drawing.Color.Brown
        Me.mnuregister.Name = "mnuregister"
        Me.mnuregister.Size = New System.Drawing.Size(70, 20)
        Me.mnuregister.Text = "Register"
        '
        'mnuunregister
        '
        Me.mnuunregister.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuunregister.ForeColor = System.Drawing.Color.Brown
        Me.mnuunregister.Name = "mnuunregister"
        Me.mnuunregister.Size = New System.Drawing.Size(86, 20)
        Me.mnuunregister.Text = "UnRegister"
        '
        'mnuexit
        '
        Me.mnuexit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuexit.ForeColor = System.Drawing.Color.Brown
        Me.mnuexit.Name = "mnuexit"
        Me.mnuexit.Size = New System.Drawing.Size(42, 20)
        Me.mnuexit.Text = "Exit"
        '
        'chklstcols
        '
        Me.chklstcols.CheckOnClick = True
        Me.chklstcols.FormattingEnabled = True
        Me.chklstcols.Location = New System.Drawing.Point(740, 56)
        Me.chklstcols.Name = "chklstcols"
        Me.chklstcols.Size = New System.Drawing.Size(140, 180)
        Me.chklstcols.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Purple
        Me.Label2.Location = New System.Drawing.Point(740, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 322
        Me.Label2.Text = "Columns"
        '
        'cmdconnect
        '
        Me.cmdconnect.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdconnect.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdconnect.Location = New System.Drawing.Point(182, 224)
        Me.cmdconnect.Name = "cmdconnect"
        Me.cmdconnect.Size = New System.Drawing.Size(153, 24)
        Me.cmdconnect.TabIndex = 9
        Me.cmdconnect.Text = "Connect To Server"
        Me.cmdconnect.UseVisualStyleBackColor = True
        '
        'cmddisconnect
        '
        Me.cmddisconnect.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddisconnect.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmddisconnect.Location = New System.Drawing.Point(400, 225)
        Me.cmddisconnect.Name = "cmddisconnect"
        Me.cmddisconnect.Size = New System.Drawing.Size(153, 24)
        Me.cmddisconnect.TabIndex = 10
        Me.cmddisconnect.Text = "Disconnect To Server"
        Me.cmddisconnect.UseVisualStyleBackColor = True
        '
        'txtport
        '
        Me.txtport.Location = New System.Drawing.Point(270, 202)
        Me.txtport.Name = "txtport"
        Me.txtport.Size = New System.Drawing.Size(56, 21)
        Me.txtport.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Purple
        Me.Label1.Location = New System.Drawing.Point(233, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 326
        Me.Label1.Text = "Port:"
        '
        'txtserverip
        '
        Me.txtserverip.Location = New System.Drawing.Point(270, 177)
        Me.txtserverip.Name = "txtserverip"
        Me.txtserverip.Size = New System.Drawing.Size(163, 21)
        Me.txtserverip.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Purple
        Me.Label3.Location = New System.Drawing.Point(205, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 15)
        Me.Label3.TabIndex = 328
        Me.Label3.Text = "Server IP:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Purple
        Me.Label7.Location = New System.Drawing.Point(356, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 15)
        Me.Label7.TabIndex = 335
        Me.Label7.Text = "sec."
        '
        'txtpostinterval
        '
        Me.txtpostinterval.Location = New System.Drawing.Point(298, 277)
        Me.txtpostinterval.Name = "txtpostinterval"
        Me.txtpostinterval.Size = New System.Drawing.Size(56, 21)
        Me.txtpostinterval.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Purple
        Me.Label6.Location = New System.Drawing.Point(188, 281)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 15)
        Me.Label6.TabIndex = 334
        Me.Label6.Text = "PostData Interval:"
        '
        'txtpostURL
        '
        Me.txtpostURL.Location = New System.Drawing.Point(298, 251)
        Me.txtpostURL.Name = "txtpostURL"
        Me.txtpostURL.Size = New System.Drawing.Size(616, 21)
        Me.txtpostURL.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Purple
        Me.Label5.Location = New System.Drawing.Point(188, 255)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 15)
        Me.Label5.TabIndex = 333
        Me.Label5.Text = "PostData URL:"
        '
        'cmdstartpost
        '
        Me.cmdstartpost.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdstartpost.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdstartpost.Location = New System.Drawing.Point(182, 302)
        Me.cmdstartpost.Name = "cmdstartpost"
        Me.cmdstartpost.Size = New System.Drawing.Size(153, 25)
        Me.cmdstartpost.TabIndex = 13
        Me.cmdstartpost.Text = "Start Postdata"
        Me.cmdstartpost.UseVisualStyleBackColor = True
        '
        'cmdstoppost
        '
        Me.cmdstoppost.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdstoppost.ForeColor = System.Drawing.Color.DarkBlue
        Me.cmdstoppost.Location = New System.Drawing.Point(400, 302)
        Me.cmdstoppost.Name = "cmdstoppost"
        Me.cmdstoppost.Size = New System.Drawing.Size(153, 25)
        Me.cmdstoppost.TabIndex = 14
        Me.cmdstoppost.Text = "Stop Postdata"
        Me.cmdstoppost.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TLablel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 577)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(990, 22)
        Me.StatusStrip1.TabIndex = 336
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TLablel1
        '
        Me.TLablel1.AutoSize = False
        Me.TLablel1.Name = "TLablel1"
        Me.TLablel1.Size = New System.Drawing.Size(700, 17)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(5, 177)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(89, 147)
        Me.TextBox1.TabIndex = 337
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(100, 177)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(89, 147)
        Me.TextBox2.TabIndex = 338
        Me.TextBox2.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SeaShell
        Me.ClientSize = New System.Drawing.Size(990, 599)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtpostinterval)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtpostURL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdstartpost)
        Me.Controls.Add(Me.cmdstoppost)
        Me.Controls.Add(Me.txtserverip)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmddisconnect)
        Me.Controls.Add(Me.cmdconnect)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chklstcols)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmdclear)
        Me.Controls.Add(Me.rtbprocess)
        Me.Controls.Add(Me.dgscriptinfo)
        Me.Controls.Add(Me.chklstmwatch)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmbrefresh)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtodindelay)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmdstartextract)
        Me.Controls.Add(Me.cmdstopextract)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Purple
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Odin To Postdata On Server"
        CType(Me.dgscriptinfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents txtodindelay As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdstartextract As System.Windows.Forms.Button
    Friend WithEvents cmdstopextract As System.Windows.Forms.Button
    Friend WithEvents chklstmwatch As System.Windows.Forms.CheckedListBox
    Private WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbrefresh As System.Windows.Forms.Button
    Friend WithEvents dgscriptinfo As System.Windows.Forms.DataGrid
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents cmdclear As System.Windows.Forms.Button
    Friend WithEvents rtbprocess As System.Windows.Forms.RichTextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuscript As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnudate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuselectodin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuexit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnucolumn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chklstcols As System.Windows.Forms.CheckedListBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdconnect As System.Windows.Forms.Button
    Friend WithEvents cmddisconnect As System.Windows.Forms.Button
    Friend WithEvents txtport As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtserverip As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtpostinterval As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtpostURL As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdstartpost As System.Windows.Forms.Button
    Friend WithEvents cmdstoppost As System.Windows.Forms.Button
    Friend WithEvents mnuregister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuunregister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TLablel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents mnusetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuformula As System.Windows.Forms.ToolStripMenuItem

End Class
