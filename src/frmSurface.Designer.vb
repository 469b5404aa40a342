<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSurface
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSurface))
        Me.tlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlMeteoAlarm = New System.Windows.Forms.Panel()
        Me.picAvisTomorrowS = New System.Windows.Forms.PictureBox()
        Me.picAvisTodayS = New System.Windows.Forms.PictureBox()
        Me.picAvisTodayN = New System.Windows.Forms.PictureBox()
        Me.picAvisTomorrowN = New System.Windows.Forms.PictureBox()
        Me.tlpDateTime = New System.Windows.Forms.TableLayoutPanel()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.flpTasks = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlpSurface = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpPoi = New System.Windows.Forms.TableLayoutPanel()
        Me.picMapPoi = New System.Windows.Forms.PictureBox()
        Me.tlpPoiAndMessage = New System.Windows.Forms.TableLayoutPanel()
        Me.flpPoiDetails = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblPoiTitle = New System.Windows.Forms.Label()
        Me.lblUpcomingEvents = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbMessage = New System.Windows.Forms.TextBox()
        Me.flpExtraTasks = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbSpecialTasks = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnMapWind = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbUnderLay = New System.Windows.Forms.ComboBox()
        Me.lblCursorPosition = New System.Windows.Forms.Label()
        Me.lblDebugPoF = New System.Windows.Forms.Label()
        Me.flpAerodromeWarning = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAerodromeWarning = New System.Windows.Forms.Label()
        Me.imaWarnings = New System.Windows.Forms.ImageList(Me.components)
        Me.imaPoi = New System.Windows.Forms.ImageList(Me.components)
        Me.imaAvis = New System.Windows.Forms.ImageList(Me.components)
        Me.timDisplayRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.timAerodromeWarnings = New System.Windows.Forms.Timer(Me.components)
        Me.tlpTop.SuspendLayout()
        Me.pnlMeteoAlarm.SuspendLayout()
        CType(Me.picAvisTomorrowS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAvisTodayS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAvisTodayN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAvisTomorrowN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpDateTime.SuspendLayout()
        Me.tlpSurface.SuspendLayout()
        Me.tlpPoi.SuspendLayout()
        CType(Me.picMapPoi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpPoiAndMessage.SuspendLayout()
        Me.flpPoiDetails.SuspendLayout()
        Me.flpExtraTasks.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.flpAerodromeWarning.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpTop
        '
        Me.tlpTop.BackColor = System.Drawing.Color.Gray
        Me.tlpTop.ColumnCount = 3
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 311.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 232.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1230.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTop.Controls.Add(Me.pnlMeteoAlarm, 0, 0)
        Me.tlpTop.Controls.Add(Me.tlpDateTime, 1, 0)
        Me.tlpTop.Controls.Add(Me.flpTasks, 2, 0)
        Me.tlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTop.Location = New System.Drawing.Point(0, 0)
        Me.tlpTop.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTop.Name = "tlpTop"
        Me.tlpTop.RowCount = 1
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.tlpTop.Size = New System.Drawing.Size(1773, 210)
        Me.tlpTop.TabIndex = 4
        '
        'pnlMeteoAlarm
        '
        Me.pnlMeteoAlarm.BackColor = System.Drawing.Color.Gray
        Me.pnlMeteoAlarm.Controls.Add(Me.picAvisTomorrowS)
        Me.pnlMeteoAlarm.Controls.Add(Me.picAvisTodayS)
        Me.pnlMeteoAlarm.Controls.Add(Me.picAvisTodayN)
        Me.pnlMeteoAlarm.Controls.Add(Me.picAvisTomorrowN)
        Me.pnlMeteoAlarm.Location = New System.Drawing.Point(0, 0)
        Me.pnlMeteoAlarm.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMeteoAlarm.Name = "pnlMeteoAlarm"
        Me.pnlMeteoAlarm.Size = New System.Drawing.Size(308, 209)
        Me.pnlMeteoAlarm.TabIndex = 5
        '
        'picAvisTomorrowS
        '
        Me.picAvisTomorrowS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.picAvisTomorrowS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAvisTomorrowS.Location = New System.Drawing.Point(158, 104)
        Me.picAvisTomorrowS.Name = "picAvisTomorrowS"
        Me.picAvisTomorrowS.Size = New System.Drawing.Size(146, 100)
        Me.picAvisTomorrowS.TabIndex = 5
        Me.picAvisTomorrowS.TabStop = False
        '
        'picAvisTodayS
        '
        Me.picAvisTodayS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.picAvisTodayS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAvisTodayS.Location = New System.Drawing.Point(6, 104)
        Me.picAvisTodayS.Name = "picAvisTodayS"
        Me.picAvisTodayS.Size = New System.Drawing.Size(146, 100)
        Me.picAvisTodayS.TabIndex = 4
        Me.picAvisTodayS.TabStop = False
        '
        'picAvisTodayN
        '
        Me.picAvisTodayN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.picAvisTodayN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAvisTodayN.Location = New System.Drawing.Point(6, 5)
        Me.picAvisTodayN.Name = "picAvisTodayN"
        Me.picAvisTodayN.Size = New System.Drawing.Size(146, 100)
        Me.picAvisTodayN.TabIndex = 1
        Me.picAvisTodayN.TabStop = False
        '
        'picAvisTomorrowN
        '
        Me.picAvisTomorrowN.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.picAvisTomorrowN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picAvisTomorrowN.Location = New System.Drawing.Point(158, 5)
        Me.picAvisTomorrowN.Name = "picAvisTomorrowN"
        Me.picAvisTomorrowN.Size = New System.Drawing.Size(146, 100)
        Me.picAvisTomorrowN.TabIndex = 3
        Me.picAvisTomorrowN.TabStop = False
        '
        'tlpDateTime
        '
        Me.tlpDateTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.tlpDateTime.ColumnCount = 1
        Me.tlpDateTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDateTime.Controls.Add(Me.lblYear, 0, 1)
        Me.tlpDateTime.Controls.Add(Me.lblTime, 0, 2)
        Me.tlpDateTime.Controls.Add(Me.lblDate, 0, 0)
        Me.tlpDateTime.Controls.Add(Me.btnLogin, 0, 3)
        Me.tlpDateTime.Location = New System.Drawing.Point(311, 5)
        Me.tlpDateTime.Margin = New System.Windows.Forms.Padding(0, 5, 5, 5)
        Me.tlpDateTime.Name = "tlpDateTime"
        Me.tlpDateTime.RowCount = 4
        Me.tlpDateTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlpDateTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.tlpDateTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.tlpDateTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpDateTime.Size = New System.Drawing.Size(227, 199)
        Me.tlpDateTime.TabIndex = 6
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblYear.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.Color.Black
        Me.lblYear.Location = New System.Drawing.Point(3, 45)
        Me.lblYear.Margin = New System.Windows.Forms.Padding(3)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(221, 32)
        Me.lblYear.TabIndex = 3
        Me.lblYear.Text = "2020"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Black
        Me.lblTime.Location = New System.Drawing.Point(3, 83)
        Me.lblTime.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(221, 71)
        Me.lblTime.TabIndex = 2
        Me.lblTime.Text = "12:12"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.Black
        Me.lblDate.Location = New System.Drawing.Point(3, 3)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(221, 36)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "30 Septembre"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLogin
        '
        Me.btnLogin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLogin.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(11, 160)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(205, 35)
        Me.btnLogin.TabIndex = 4
        Me.btnLogin.Text = "log in..."
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'flpTasks
        '
        Me.flpTasks.AutoScroll = True
        Me.flpTasks.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.flpTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpTasks.Location = New System.Drawing.Point(544, 5)
        Me.flpTasks.Margin = New System.Windows.Forms.Padding(1, 5, 5, 6)
        Me.flpTasks.Name = "flpTasks"
        Me.flpTasks.Size = New System.Drawing.Size(1224, 199)
        Me.flpTasks.TabIndex = 7
        '
        'tlpSurface
        '
        Me.tlpSurface.ColumnCount = 1
        Me.tlpSurface.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSurface.Controls.Add(Me.tlpPoi, 0, 1)
        Me.tlpSurface.Controls.Add(Me.tlpTop, 0, 0)
        Me.tlpSurface.Location = New System.Drawing.Point(12, 12)
        Me.tlpSurface.Name = "tlpSurface"
        Me.tlpSurface.RowCount = 2
        Me.tlpSurface.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 210.0!))
        Me.tlpSurface.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
        Me.tlpSurface.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSurface.Size = New System.Drawing.Size(1773, 552)
        Me.tlpSurface.TabIndex = 5
        '
        'tlpPoi
        '
        Me.tlpPoi.ColumnCount = 2
        Me.tlpPoi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 792.0!))
        Me.tlpPoi.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPoi.Controls.Add(Me.picMapPoi, 0, 0)
        Me.tlpPoi.Controls.Add(Me.tlpPoiAndMessage, 1, 0)
        Me.tlpPoi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPoi.Location = New System.Drawing.Point(3, 210)
        Me.tlpPoi.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.tlpPoi.Name = "tlpPoi"
        Me.tlpPoi.RowCount = 1
        Me.tlpPoi.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPoi.Size = New System.Drawing.Size(1767, 339)
        Me.tlpPoi.TabIndex = 0
        '
        'picMapPoi
        '
        Me.picMapPoi.BackColor = System.Drawing.Color.White
        Me.picMapPoi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picMapPoi.Location = New System.Drawing.Point(3, 0)
        Me.picMapPoi.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.picMapPoi.Name = "picMapPoi"
        Me.picMapPoi.Size = New System.Drawing.Size(789, 339)
        Me.picMapPoi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMapPoi.TabIndex = 0
        Me.picMapPoi.TabStop = False
        '
        'tlpPoiAndMessage
        '
        Me.tlpPoiAndMessage.ColumnCount = 1
        Me.tlpPoiAndMessage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPoiAndMessage.Controls.Add(Me.flpPoiDetails, 0, 3)
        Me.tlpPoiAndMessage.Controls.Add(Me.Label2, 0, 4)
        Me.tlpPoiAndMessage.Controls.Add(Me.tbMessage, 0, 5)
        Me.tlpPoiAndMessage.Controls.Add(Me.flpExtraTasks, 0, 0)
        Me.tlpPoiAndMessage.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.tlpPoiAndMessage.Controls.Add(Me.flpAerodromeWarning, 0, 2)
        Me.tlpPoiAndMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPoiAndMessage.Location = New System.Drawing.Point(792, 0)
        Me.tlpPoiAndMessage.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpPoiAndMessage.Name = "tlpPoiAndMessage"
        Me.tlpPoiAndMessage.RowCount = 6
        Me.tlpPoiAndMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.tlpPoiAndMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpPoiAndMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tlpPoiAndMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPoiAndMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.tlpPoiAndMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.tlpPoiAndMessage.Size = New System.Drawing.Size(975, 339)
        Me.tlpPoiAndMessage.TabIndex = 1
        '
        'flpPoiDetails
        '
        Me.flpPoiDetails.BackColor = System.Drawing.SystemColors.Control
        Me.flpPoiDetails.Controls.Add(Me.lblPoiTitle)
        Me.flpPoiDetails.Controls.Add(Me.lblUpcomingEvents)
        Me.flpPoiDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPoiDetails.Location = New System.Drawing.Point(6, 156)
        Me.flpPoiDetails.Margin = New System.Windows.Forms.Padding(6, 2, 3, 3)
        Me.flpPoiDetails.Name = "flpPoiDetails"
        Me.flpPoiDetails.Size = New System.Drawing.Size(966, 61)
        Me.flpPoiDetails.TabIndex = 1
        '
        'lblPoiTitle
        '
        Me.lblPoiTitle.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoiTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblPoiTitle.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPoiTitle.Name = "lblPoiTitle"
        Me.lblPoiTitle.Size = New System.Drawing.Size(214, 23)
        Me.lblPoiTitle.TabIndex = 0
        Me.lblPoiTitle.Text = "Points Of Interest:"
        '
        'lblUpcomingEvents
        '
        Me.lblUpcomingEvents.AutoSize = True
        Me.lblUpcomingEvents.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpcomingEvents.Location = New System.Drawing.Point(223, 0)
        Me.lblUpcomingEvents.Name = "lblUpcomingEvents"
        Me.lblUpcomingEvents.Size = New System.Drawing.Size(215, 25)
        Me.lblUpcomingEvents.TabIndex = 6
        Me.lblUpcomingEvents.Text = "Upcoming events: -"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 223)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(283, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "General Message (free text):"
        '
        'tbMessage
        '
        Me.tbMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMessage.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMessage.Location = New System.Drawing.Point(6, 254)
        Me.tbMessage.Margin = New System.Windows.Forms.Padding(6, 3, 3, 3)
        Me.tbMessage.Multiline = True
        Me.tbMessage.Name = "tbMessage"
        Me.tbMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbMessage.Size = New System.Drawing.Size(966, 82)
        Me.tbMessage.TabIndex = 2
        '
        'flpExtraTasks
        '
        Me.flpExtraTasks.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.flpExtraTasks.Controls.Add(Me.lbSpecialTasks)
        Me.flpExtraTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpExtraTasks.Location = New System.Drawing.Point(6, 0)
        Me.flpExtraTasks.Margin = New System.Windows.Forms.Padding(6, 0, 3, 3)
        Me.flpExtraTasks.Name = "flpExtraTasks"
        Me.flpExtraTasks.Size = New System.Drawing.Size(966, 61)
        Me.flpExtraTasks.TabIndex = 3
        '
        'lbSpecialTasks
        '
        Me.lbSpecialTasks.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSpecialTasks.Location = New System.Drawing.Point(3, 3)
        Me.lbSpecialTasks.Margin = New System.Windows.Forms.Padding(3)
        Me.lbSpecialTasks.Name = "lbSpecialTasks"
        Me.lbSpecialTasks.Size = New System.Drawing.Size(100, 56)
        Me.lbSpecialTasks.TabIndex = 0
        Me.lbSpecialTasks.Text = "Special Tasks:"
        Me.lbSpecialTasks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FlowLayoutPanel1.Controls.Add(Me.btnClose)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnMapWind)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.cbUnderLay)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblCursorPosition)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDebugPoF)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 66)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(6, 2, 3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(966, 40)
        Me.FlowLayoutPanel1.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(3, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(34, 31)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "X"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnMapWind
        '
        Me.btnMapWind.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMapWind.Location = New System.Drawing.Point(43, 3)
        Me.btnMapWind.Name = "btnMapWind"
        Me.btnMapWind.Size = New System.Drawing.Size(133, 31)
        Me.btnMapWind.TabIndex = 4
        Me.btnMapWind.Text = "General Flow"
        Me.btnMapWind.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(182, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 34)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Background:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbUnderLay
        '
        Me.cbUnderLay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnderLay.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUnderLay.FormattingEnabled = True
        Me.cbUnderLay.Location = New System.Drawing.Point(306, 3)
        Me.cbUnderLay.Name = "cbUnderLay"
        Me.cbUnderLay.Size = New System.Drawing.Size(348, 31)
        Me.cbUnderLay.TabIndex = 0
        '
        'lblCursorPosition
        '
        Me.lblCursorPosition.AutoSize = True
        Me.lblCursorPosition.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCursorPosition.Location = New System.Drawing.Point(660, 3)
        Me.lblCursorPosition.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCursorPosition.Name = "lblCursorPosition"
        Me.lblCursorPosition.Size = New System.Drawing.Size(99, 16)
        Me.lblCursorPosition.TabIndex = 2
        Me.lblCursorPosition.Text = "Cursor position:"
        Me.lblCursorPosition.Visible = False
        '
        'lblDebugPoF
        '
        Me.lblDebugPoF.AutoSize = True
        Me.lblDebugPoF.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebugPoF.Location = New System.Drawing.Point(765, 3)
        Me.lblDebugPoF.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDebugPoF.Name = "lblDebugPoF"
        Me.lblDebugPoF.Size = New System.Drawing.Size(34, 16)
        Me.lblDebugPoF.TabIndex = 5
        Me.lblDebugPoF.Text = "PoF:"
        Me.lblDebugPoF.Visible = False
        '
        'flpAerodromeWarning
        '
        Me.flpAerodromeWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.flpAerodromeWarning.Controls.Add(Me.Label3)
        Me.flpAerodromeWarning.Controls.Add(Me.lblAerodromeWarning)
        Me.flpAerodromeWarning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpAerodromeWarning.Location = New System.Drawing.Point(6, 112)
        Me.flpAerodromeWarning.Margin = New System.Windows.Forms.Padding(6, 3, 3, 4)
        Me.flpAerodromeWarning.Name = "flpAerodromeWarning"
        Me.flpAerodromeWarning.Size = New System.Drawing.Size(966, 38)
        Me.flpAerodromeWarning.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 32)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "AW active:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAerodromeWarning
        '
        Me.lblAerodromeWarning.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAerodromeWarning.Location = New System.Drawing.Point(139, 3)
        Me.lblAerodromeWarning.Margin = New System.Windows.Forms.Padding(3)
        Me.lblAerodromeWarning.Name = "lblAerodromeWarning"
        Me.lblAerodromeWarning.Size = New System.Drawing.Size(815, 32)
        Me.lblAerodromeWarning.TabIndex = 1
        Me.lblAerodromeWarning.Text = "-"
        Me.lblAerodromeWarning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imaWarnings
        '
        Me.imaWarnings.ImageStream = CType(resources.GetObject("imaWarnings.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imaWarnings.TransparentColor = System.Drawing.Color.Transparent
        Me.imaWarnings.Images.SetKeyName(0, "land_00.jpg")
        Me.imaWarnings.Images.SetKeyName(1, "land_11.jpg")
        Me.imaWarnings.Images.SetKeyName(2, "land_12.jpg")
        Me.imaWarnings.Images.SetKeyName(3, "land_13.jpg")
        Me.imaWarnings.Images.SetKeyName(4, "land_14.jpg")
        Me.imaWarnings.Images.SetKeyName(5, "land_21.jpg")
        Me.imaWarnings.Images.SetKeyName(6, "land_22.jpg")
        Me.imaWarnings.Images.SetKeyName(7, "land_23.jpg")
        Me.imaWarnings.Images.SetKeyName(8, "land_24.jpg")
        Me.imaWarnings.Images.SetKeyName(9, "land_31.jpg")
        Me.imaWarnings.Images.SetKeyName(10, "land_32.jpg")
        Me.imaWarnings.Images.SetKeyName(11, "land_33.jpg")
        Me.imaWarnings.Images.SetKeyName(12, "land_34.jpg")
        Me.imaWarnings.Images.SetKeyName(13, "land_41.jpg")
        Me.imaWarnings.Images.SetKeyName(14, "land_42.jpg")
        Me.imaWarnings.Images.SetKeyName(15, "land_43.jpg")
        Me.imaWarnings.Images.SetKeyName(16, "land_44.jpg")
        '
        'imaPoi
        '
        Me.imaPoi.ImageStream = CType(resources.GetObject("imaPoi.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imaPoi.TransparentColor = System.Drawing.Color.Transparent
        Me.imaPoi.Images.SetKeyName(0, "poi_blue.png")
        Me.imaPoi.Images.SetKeyName(1, "poi_red.png")
        '
        'imaAvis
        '
        Me.imaAvis.ImageStream = CType(resources.GetObject("imaAvis.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imaAvis.TransparentColor = System.Drawing.Color.Transparent
        Me.imaAvis.Images.SetKeyName(0, "n0.jpg")
        Me.imaAvis.Images.SetKeyName(1, "n1.jpg")
        Me.imaAvis.Images.SetKeyName(2, "n2.jpg")
        Me.imaAvis.Images.SetKeyName(3, "n3.jpg")
        Me.imaAvis.Images.SetKeyName(4, "s0.jpg")
        Me.imaAvis.Images.SetKeyName(5, "s1.jpg")
        Me.imaAvis.Images.SetKeyName(6, "s2.jpg")
        Me.imaAvis.Images.SetKeyName(7, "s4.jpg")
        '
        'timDisplayRefresh
        '
        Me.timDisplayRefresh.Enabled = True
        Me.timDisplayRefresh.Interval = 5000
        '
        'timAerodromeWarnings
        '
        Me.timAerodromeWarnings.Enabled = True
        Me.timAerodromeWarnings.Interval = 60000
        '
        'frmSurface
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1797, 599)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpSurface)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmSurface"
        Me.tlpTop.ResumeLayout(False)
        Me.pnlMeteoAlarm.ResumeLayout(False)
        CType(Me.picAvisTomorrowS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAvisTodayS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAvisTodayN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAvisTomorrowN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpDateTime.ResumeLayout(False)
        Me.tlpSurface.ResumeLayout(False)
        Me.tlpPoi.ResumeLayout(False)
        CType(Me.picMapPoi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpPoiAndMessage.ResumeLayout(False)
        Me.tlpPoiAndMessage.PerformLayout()
        Me.flpPoiDetails.ResumeLayout(False)
        Me.flpPoiDetails.PerformLayout()
        Me.flpExtraTasks.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.flpAerodromeWarning.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picAvisTomorrowN As System.Windows.Forms.PictureBox
    Friend WithEvents tlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlMeteoAlarm As System.Windows.Forms.Panel
    Friend WithEvents tlpDateTime As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents flpTasks As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents tlpSurface As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents picAvisTodayN As System.Windows.Forms.PictureBox
    Friend WithEvents imaWarnings As System.Windows.Forms.ImageList
    Friend WithEvents tlpPoi As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picMapPoi As System.Windows.Forms.PictureBox
    Friend WithEvents flpPoiDetails As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblPoiTitle As System.Windows.Forms.Label
    Friend WithEvents imaPoi As System.Windows.Forms.ImageList
    Friend WithEvents cbUnderLay As System.Windows.Forms.ComboBox
    Friend WithEvents lblCursorPosition As System.Windows.Forms.Label
    Friend WithEvents imaAvis As System.Windows.Forms.ImageList
    Friend WithEvents picAvisTomorrowS As System.Windows.Forms.PictureBox
    Friend WithEvents picAvisTodayS As System.Windows.Forms.PictureBox
    Friend WithEvents btnMapWind As System.Windows.Forms.Button
    Friend WithEvents lblDebugPoF As System.Windows.Forms.Label
    Friend WithEvents timDisplayRefresh As System.Windows.Forms.Timer
    Friend WithEvents lblUpcomingEvents As System.Windows.Forms.Label
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents tlpPoiAndMessage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents flpExtraTasks As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents timAerodromeWarnings As System.Windows.Forms.Timer
    Friend WithEvents lbSpecialTasks As System.Windows.Forms.Label
    Friend WithEvents flpAerodromeWarning As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAerodromeWarning As System.Windows.Forms.Label

End Class
