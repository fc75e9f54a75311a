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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.HostsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New pingmonster.DataSet1()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SMTP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.HostDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.INTERVAL = New System.Windows.Forms.NumericUpDown()
        Me.SEND_EMAIL = New System.Windows.Forms.CheckBox()
        Me.CALL_URL = New System.Windows.Forms.CheckBox()
        Me.URL = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cfgPanel = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.botherMinutes = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LOG = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PASSWORD = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.USER = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.EMAIL_TO = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.EMAIL_FROM = New System.Windows.Forms.TextBox()
        Me.SSL = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SUBJECT = New System.Windows.Forms.TextBox()
        Me.BEEP = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ATTEMPTS = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PORT = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.nextPing = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.HostsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.INTERVAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cfgPanel.SuspendLayout()
        CType(Me.botherMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ATTEMPTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Ping Monster"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuExit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(94, 26)
        '
        'ToolStripMenuExit
        '
        Me.ToolStripMenuExit.Name = "ToolStripMenuExit"
        Me.ToolStripMenuExit.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripMenuExit.Text = "Exit"
        '
        'HostsBindingSource
        '
        Me.HostsBindingSource.DataMember = "hosts"
        Me.HostsBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1BindingSource
        '
        Me.DataSet1BindingSource.DataSource = Me.DataSet1
        Me.DataSet1BindingSource.Position = 0
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(567, 616)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 31)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "&Config"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-10, 592)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(931, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "__________________________________________________________________________________________________________________________________________________________" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 642)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "for tips paypal at:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ForeColor = System.Drawing.Color.Lime
        Me.TextBox1.Location = New System.Drawing.Point(12, 9)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(646, 548)
        Me.TextBox1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(464, 616)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 31)
        Me.Button2.TabIndex = 17
        Me.Button2.Tag = "1"
        Me.Button2.Text = "&Stop"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(-242, 202)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(931, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "__________________________________________________________________________________________________________________________________________________________" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SMTP
        '
        Me.SMTP.BackColor = System.Drawing.Color.Black
        Me.SMTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SMTP.ForeColor = System.Drawing.Color.Lime
        Me.SMTP.Location = New System.Drawing.Point(34, 362)
        Me.SMTP.Name = "SMTP"
        Me.SMTP.Size = New System.Drawing.Size(167, 20)
        Me.SMTP.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 346)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Smtp Server"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Green
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Black
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Green
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HostDataGridViewTextBoxColumn, Me.descr})
        Me.DataGridView1.DataSource = Me.HostsBindingSource
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Green
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.GridColor = System.Drawing.Color.LightGray
        Me.DataGridView1.Location = New System.Drawing.Point(8, 35)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Green
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Green
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Black
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(641, 168)
        Me.DataGridView1.TabIndex = 0
        '
        'HostDataGridViewTextBoxColumn
        '
        Me.HostDataGridViewTextBoxColumn.DataPropertyName = "host"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Lime
        Me.HostDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.HostDataGridViewTextBoxColumn.HeaderText = "Hosts"
        Me.HostDataGridViewTextBoxColumn.Name = "HostDataGridViewTextBoxColumn"
        Me.HostDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HostDataGridViewTextBoxColumn.Width = 280
        '
        'descr
        '
        Me.descr.DataPropertyName = "descr"
        Me.descr.HeaderText = "Description"
        Me.descr.Name = "descr"
        Me.descr.Width = 300
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 222)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Ping the pool of hosts every"
        '
        'INTERVAL
        '
        Me.INTERVAL.BackColor = System.Drawing.Color.Black
        Me.INTERVAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.INTERVAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.INTERVAL.ForeColor = System.Drawing.Color.Lime
        Me.INTERVAL.Location = New System.Drawing.Point(147, 219)
        Me.INTERVAL.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.INTERVAL.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.INTERVAL.Name = "INTERVAL"
        Me.INTERVAL.Size = New System.Drawing.Size(82, 20)
        Me.INTERVAL.TabIndex = 2
        Me.INTERVAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.INTERVAL.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.INTERVAL.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'SEND_EMAIL
        '
        Me.SEND_EMAIL.AutoSize = True
        Me.SEND_EMAIL.Checked = True
        Me.SEND_EMAIL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SEND_EMAIL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SEND_EMAIL.Location = New System.Drawing.Point(17, 326)
        Me.SEND_EMAIL.Name = "SEND_EMAIL"
        Me.SEND_EMAIL.Size = New System.Drawing.Size(90, 17)
        Me.SEND_EMAIL.TabIndex = 5
        Me.SEND_EMAIL.Text = "Send an email"
        Me.SEND_EMAIL.UseVisualStyleBackColor = True
        '
        'CALL_URL
        '
        Me.CALL_URL.AutoSize = True
        Me.CALL_URL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CALL_URL.Location = New System.Drawing.Point(11, 459)
        Me.CALL_URL.Name = "CALL_URL"
        Me.CALL_URL.Size = New System.Drawing.Size(171, 17)
        Me.CALL_URL.TabIndex = 14
        Me.CALL_URL.Text = "Call an URL via HTTP Protocol"
        Me.CALL_URL.UseVisualStyleBackColor = True
        '
        'URL
        '
        Me.URL.BackColor = System.Drawing.Color.Black
        Me.URL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URL.ForeColor = System.Drawing.Color.Lime
        Me.URL.Location = New System.Drawing.Point(33, 495)
        Me.URL.Name = "URL"
        Me.URL.Size = New System.Drawing.Size(421, 20)
        Me.URL.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 479)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(278, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "URL   -   example:  http://www.mydomain.com/post.php?"
        '
        'cfgPanel
        '
        Me.cfgPanel.Controls.Add(Me.Button6)
        Me.cfgPanel.Controls.Add(Me.Button5)
        Me.cfgPanel.Controls.Add(Me.Button4)
        Me.cfgPanel.Controls.Add(Me.Label27)
        Me.cfgPanel.Controls.Add(Me.Label26)
        Me.cfgPanel.Controls.Add(Me.botherMinutes)
        Me.cfgPanel.Controls.Add(Me.Label25)
        Me.cfgPanel.Controls.Add(Me.Label24)
        Me.cfgPanel.Controls.Add(Me.Label23)
        Me.cfgPanel.Controls.Add(Me.LOG)
        Me.cfgPanel.Controls.Add(Me.Label21)
        Me.cfgPanel.Controls.Add(Me.Label19)
        Me.cfgPanel.Controls.Add(Me.TextBox2)
        Me.cfgPanel.Controls.Add(Me.Label18)
        Me.cfgPanel.Controls.Add(Me.Label16)
        Me.cfgPanel.Controls.Add(Me.Label15)
        Me.cfgPanel.Controls.Add(Me.PASSWORD)
        Me.cfgPanel.Controls.Add(Me.Label14)
        Me.cfgPanel.Controls.Add(Me.USER)
        Me.cfgPanel.Controls.Add(Me.Label13)
        Me.cfgPanel.Controls.Add(Me.EMAIL_TO)
        Me.cfgPanel.Controls.Add(Me.Label12)
        Me.cfgPanel.Controls.Add(Me.EMAIL_FROM)
        Me.cfgPanel.Controls.Add(Me.SSL)
        Me.cfgPanel.Controls.Add(Me.Label11)
        Me.cfgPanel.Controls.Add(Me.Label6)
        Me.cfgPanel.Controls.Add(Me.SUBJECT)
        Me.cfgPanel.Controls.Add(Me.BEEP)
        Me.cfgPanel.Controls.Add(Me.Label9)
        Me.cfgPanel.Controls.Add(Me.ATTEMPTS)
        Me.cfgPanel.Controls.Add(Me.Label10)
        Me.cfgPanel.Controls.Add(Me.Label8)
        Me.cfgPanel.Controls.Add(Me.PORT)
        Me.cfgPanel.Controls.Add(Me.Label7)
        Me.cfgPanel.Controls.Add(Me.URL)
        Me.cfgPanel.Controls.Add(Me.CALL_URL)
        Me.cfgPanel.Controls.Add(Me.SEND_EMAIL)
        Me.cfgPanel.Controls.Add(Me.INTERVAL)
        Me.cfgPanel.Controls.Add(Me.Label5)
        Me.cfgPanel.Controls.Add(Me.DataGridView1)
        Me.cfgPanel.Controls.Add(Me.Label1)
        Me.cfgPanel.Controls.Add(Me.SMTP)
        Me.cfgPanel.Controls.Add(Me.Label4)
        Me.cfgPanel.Controls.Add(Me.Label22)
        Me.cfgPanel.Location = New System.Drawing.Point(1, 1)
        Me.cfgPanel.Name = "cfgPanel"
        Me.cfgPanel.Size = New System.Drawing.Size(657, 603)
        Me.cfgPanel.TabIndex = 9
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(550, 519)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(99, 24)
        Me.Button6.TabIndex = 53
        Me.Button6.Text = "Test Call &URL"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(550, 429)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(99, 25)
        Me.Button5.TabIndex = 46
        Me.Button5.Text = "&Send Email Test"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(197, 295)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(79, 22)
        Me.Button4.TabIndex = 45
        Me.Button4.Text = "&Test Sound"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(232, 222)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 13)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "seconds"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(317, 433)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "minutes"
        '
        'botherMinutes
        '
        Me.botherMinutes.BackColor = System.Drawing.Color.Black
        Me.botherMinutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.botherMinutes.Cursor = System.Windows.Forms.Cursors.Default
        Me.botherMinutes.ForeColor = System.Drawing.Color.Lime
        Me.botherMinutes.Location = New System.Drawing.Point(262, 434)
        Me.botherMinutes.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.botherMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.botherMinutes.Name = "botherMinutes"
        Me.botherMinutes.Size = New System.Drawing.Size(51, 20)
        Me.botherMinutes.TabIndex = 50
        Me.botherMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.botherMinutes.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.botherMinutes.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(32, 433)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(229, 13)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "Don't bother me with the same email for at least"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(588, 222)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 13)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "errors occurs"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 13)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "Pool of hosts to ping"
        '
        'LOG
        '
        Me.LOG.AutoSize = True
        Me.LOG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LOG.Checked = True
        Me.LOG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LOG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LOG.Location = New System.Drawing.Point(17, 272)
        Me.LOG.Name = "LOG"
        Me.LOG.Size = New System.Drawing.Size(293, 17)
        Me.LOG.TabIndex = 46
        Me.LOG.Text = "Write errors to a log file:  .\pingmonster-YYYY-MM-DD.log"
        Me.LOG.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 564)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(626, 26)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "You can also use this app as a ""portable version"" by moving (and keeping) the conf" &
    "ig file into the same folder as the executable file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This way, you can" &
    " run it from a USB stick."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(452, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Description"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Black
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.ForeColor = System.Drawing.Color.Lime
        Me.TextBox2.Location = New System.Drawing.Point(457, 495)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(128, 20)
        Me.TextBox2.TabIndex = 16
        Me.TextBox2.Text = "&host=$host_ping_error"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(452, 480)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, 13)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "This will be automatically concatenated"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 251)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(195, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Actions (triggered when an error occurs)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(494, 344)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 13)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Password"
        '
        'PASSWORD
        '
        Me.PASSWORD.BackColor = System.Drawing.Color.Black
        Me.PASSWORD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PASSWORD.ForeColor = System.Drawing.Color.Lime
        Me.PASSWORD.Location = New System.Drawing.Point(497, 361)
        Me.PASSWORD.Name = "PASSWORD"
        Me.PASSWORD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PASSWORD.Size = New System.Drawing.Size(152, 20)
        Me.PASSWORD.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(342, 345)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "User"
        '
        'USER
        '
        Me.USER.BackColor = System.Drawing.Color.Black
        Me.USER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.USER.ForeColor = System.Drawing.Color.Lime
        Me.USER.Location = New System.Drawing.Point(343, 361)
        Me.USER.Name = "USER"
        Me.USER.Size = New System.Drawing.Size(143, 20)
        Me.USER.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(232, 388)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "To"
        '
        'EMAIL_TO
        '
        Me.EMAIL_TO.BackColor = System.Drawing.Color.Black
        Me.EMAIL_TO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EMAIL_TO.ForeColor = System.Drawing.Color.Lime
        Me.EMAIL_TO.Location = New System.Drawing.Point(235, 405)
        Me.EMAIL_TO.Name = "EMAIL_TO"
        Me.EMAIL_TO.Size = New System.Drawing.Size(180, 20)
        Me.EMAIL_TO.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(33, 389)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "From"
        '
        'EMAIL_FROM
        '
        Me.EMAIL_FROM.BackColor = System.Drawing.Color.Black
        Me.EMAIL_FROM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EMAIL_FROM.ForeColor = System.Drawing.Color.Lime
        Me.EMAIL_FROM.Location = New System.Drawing.Point(34, 405)
        Me.EMAIL_FROM.Name = "EMAIL_FROM"
        Me.EMAIL_FROM.Size = New System.Drawing.Size(190, 20)
        Me.EMAIL_FROM.TabIndex = 11
        '
        'SSL
        '
        Me.SSL.BackColor = System.Drawing.Color.Black
        Me.SSL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SSL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SSL.ForeColor = System.Drawing.Color.Lime
        Me.SSL.FormattingEnabled = True
        Me.SSL.Items.AddRange(New Object() {"Yes", "No"})
        Me.SSL.Location = New System.Drawing.Point(270, 360)
        Me.SSL.Name = "SSL"
        Me.SSL.Size = New System.Drawing.Size(59, 21)
        Me.SSL.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(267, 344)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "SSL"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(427, 388)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Subject"
        '
        'SUBJECT
        '
        Me.SUBJECT.BackColor = System.Drawing.Color.Black
        Me.SUBJECT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SUBJECT.ForeColor = System.Drawing.Color.Lime
        Me.SUBJECT.Location = New System.Drawing.Point(430, 405)
        Me.SUBJECT.Name = "SUBJECT"
        Me.SUBJECT.Size = New System.Drawing.Size(219, 20)
        Me.SUBJECT.TabIndex = 13
        Me.SUBJECT.Text = "Ping Monster Alert"
        '
        'BEEP
        '
        Me.BEEP.AutoSize = True
        Me.BEEP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BEEP.Checked = True
        Me.BEEP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BEEP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEEP.Location = New System.Drawing.Point(17, 299)
        Me.BEEP.Name = "BEEP"
        Me.BEEP.Size = New System.Drawing.Size(180, 17)
        Me.BEEP.TabIndex = 4
        Me.BEEP.Text = "Play default Windows alert sound"
        Me.BEEP.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(144, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Host"
        '
        'ATTEMPTS
        '
        Me.ATTEMPTS.BackColor = System.Drawing.Color.Black
        Me.ATTEMPTS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ATTEMPTS.Cursor = System.Windows.Forms.Cursors.Default
        Me.ATTEMPTS.ForeColor = System.Drawing.Color.Lime
        Me.ATTEMPTS.Location = New System.Drawing.Point(535, 219)
        Me.ATTEMPTS.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.ATTEMPTS.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ATTEMPTS.Name = "ATTEMPTS"
        Me.ATTEMPTS.Size = New System.Drawing.Size(51, 20)
        Me.ATTEMPTS.TabIndex = 3
        Me.ATTEMPTS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ATTEMPTS.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Left
        Me.ATTEMPTS.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(416, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Trigger an action when"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(209, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Port"
        '
        'PORT
        '
        Me.PORT.BackColor = System.Drawing.Color.Black
        Me.PORT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PORT.ForeColor = System.Drawing.Color.Lime
        Me.PORT.Location = New System.Drawing.Point(212, 361)
        Me.PORT.Name = "PORT"
        Me.PORT.Size = New System.Drawing.Size(44, 20)
        Me.PORT.TabIndex = 7
        Me.PORT.Text = "587"
        Me.PORT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(-137, 546)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(931, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "__________________________________________________________________________________________________________________________________________________________" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 607)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(167, 29)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "Ping Monster"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(104, 641)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 13)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "tips@sampleauthor.example"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(445, 616)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 31)
        Me.Button3.TabIndex = 23
        Me.Button3.Tag = "1"
        Me.Button3.Text = "Open Config File"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.monster
        Me.PictureBox1.Location = New System.Drawing.Point(220, 607)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(57, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(177, 614)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 20)
        Me.Label28.TabIndex = 45
        Me.Label28.Text = "1.9v"
        '
        'nextPing
        '
        Me.nextPing.AutoSize = True
        Me.nextPing.Location = New System.Drawing.Point(306, 625)
        Me.nextPing.Name = "nextPing"
        Me.nextPing.Size = New System.Drawing.Size(52, 13)
        Me.nextPing.TabIndex = 48
        Me.nextPing.Text = "Next ping"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(660, 660)
        Me.Controls.Add(Me.nextPing)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cfgPanel)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label28)
        Me.ForeColor = System.Drawing.Color.Lime
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Opacity = 0.88R
        Me.Text = "Ping Monster - by Sample Author  - Sample City"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.HostsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.INTERVAL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cfgPanel.ResumeLayout(False)
        Me.cfgPanel.PerformLayout()
        CType(Me.botherMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ATTEMPTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents DataSet1BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents HostsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SMTP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents INTERVAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents SEND_EMAIL As System.Windows.Forms.CheckBox
    Friend WithEvents CALL_URL As System.Windows.Forms.CheckBox
    Friend WithEvents URL As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cfgPanel As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PORT As System.Windows.Forms.TextBox
    Friend WithEvents ATTEMPTS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BEEP As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SUBJECT As System.Windows.Forms.TextBox
    Friend WithEvents SSL As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents EMAIL_FROM As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents EMAIL_TO As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents USER As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PASSWORD As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents HostDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LOG As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents botherMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents nextPing As System.Windows.Forms.Label
End Class
