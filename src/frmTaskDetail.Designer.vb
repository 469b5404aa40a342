<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskDetail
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
        Me.tlpTask = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTaskComment = New System.Windows.Forms.Label()
        Me.lblTaskDescription = New System.Windows.Forms.Label()
        Me.lblTask = New System.Windows.Forms.Label()
        Me.tbTaskComment = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnTaskCancel = New System.Windows.Forms.Button()
        Me.btnTaskDone = New System.Windows.Forms.Button()
        Me.tabTaskSettings = New System.Windows.Forms.TabControl()
        Me.tabNormal = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabAvis = New System.Windows.Forms.TabPage()
        Me.lblVigilanceGlobalCheckList = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.radRed = New System.Windows.Forms.RadioButton()
        Me.radOrange = New System.Windows.Forms.RadioButton()
        Me.radYellow = New System.Windows.Forms.RadioButton()
        Me.radGreen = New System.Windows.Forms.RadioButton()
        Me.tabVerif = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbMeteoLux = New System.Windows.Forms.CheckBox()
        Me.cbMeteoAlarm = New System.Windows.Forms.CheckBox()
        Me.cbAvis = New System.Windows.Forms.CheckBox()
        Me.cbTrend = New System.Windows.Forms.CheckBox()
        Me.cbLAF = New System.Windows.Forms.CheckBox()
        Me.cbTAF = New System.Windows.Forms.CheckBox()
        Me.tabGrandeChaleur = New System.Windows.Forms.TabPage()
        Me.radChaleurNon = New System.Windows.Forms.RadioButton()
        Me.radChaleurOui = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tabEnvir = New System.Windows.Forms.TabPage()
        Me.radEnvirNon = New System.Windows.Forms.RadioButton()
        Me.radEnvirOui = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tabBulletin = New System.Windows.Forms.TabPage()
        Me.tbBulletinReview = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlDoneNotDone = New System.Windows.Forms.Panel()
        Me.radTaskNotNeeded = New System.Windows.Forms.RadioButton()
        Me.radTaskProblem = New System.Windows.Forms.RadioButton()
        Me.radTaskDone = New System.Windows.Forms.RadioButton()
        Me.tlpTask.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabTaskSettings.SuspendLayout()
        Me.tabNormal.SuspendLayout()
        Me.tabAvis.SuspendLayout()
        Me.tabVerif.SuspendLayout()
        Me.tabGrandeChaleur.SuspendLayout()
        Me.tabEnvir.SuspendLayout()
        Me.tabBulletin.SuspendLayout()
        Me.pnlDoneNotDone.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpTask
        '
        Me.tlpTask.ColumnCount = 1
        Me.tlpTask.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTask.Controls.Add(Me.lblTaskComment, 0, 4)
        Me.tlpTask.Controls.Add(Me.lblTaskDescription, 0, 1)
        Me.tlpTask.Controls.Add(Me.lblTask, 0, 0)
        Me.tlpTask.Controls.Add(Me.tbTaskComment, 0, 5)
        Me.tlpTask.Controls.Add(Me.TableLayoutPanel1, 0, 6)
        Me.tlpTask.Controls.Add(Me.tabTaskSettings, 0, 2)
        Me.tlpTask.Controls.Add(Me.pnlDoneNotDone, 0, 3)
        Me.tlpTask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTask.Location = New System.Drawing.Point(0, 0)
        Me.tlpTask.Name = "tlpTask"
        Me.tlpTask.RowCount = 7
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.tlpTask.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTask.Size = New System.Drawing.Size(557, 577)
        Me.tlpTask.TabIndex = 0
        '
        'lblTaskComment
        '
        Me.lblTaskComment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaskComment.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskComment.Location = New System.Drawing.Point(3, 391)
        Me.lblTaskComment.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTaskComment.Name = "lblTaskComment"
        Me.lblTaskComment.Size = New System.Drawing.Size(551, 20)
        Me.lblTaskComment.TabIndex = 3
        Me.lblTaskComment.Text = "Comment:"
        '
        'lblTaskDescription
        '
        Me.lblTaskDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaskDescription.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDescription.Location = New System.Drawing.Point(3, 52)
        Me.lblTaskDescription.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTaskDescription.Name = "lblTaskDescription"
        Me.lblTaskDescription.Size = New System.Drawing.Size(551, 68)
        Me.lblTaskDescription.TabIndex = 1
        Me.lblTaskDescription.Text = "- Task Description -"
        '
        'lblTask
        '
        Me.lblTask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTask.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTask.Location = New System.Drawing.Point(3, 3)
        Me.lblTask.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTask.Name = "lblTask"
        Me.lblTask.Size = New System.Drawing.Size(551, 43)
        Me.lblTask.TabIndex = 0
        Me.lblTask.Text = "- Task title -"
        Me.lblTask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbTaskComment
        '
        Me.tbTaskComment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTaskComment.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTaskComment.Location = New System.Drawing.Point(3, 417)
        Me.tbTaskComment.Multiline = True
        Me.tbTaskComment.Name = "tbTaskComment"
        Me.tbTaskComment.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbTaskComment.Size = New System.Drawing.Size(551, 109)
        Me.tbTaskComment.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnTaskCancel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnTaskDone, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 532)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(551, 42)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'btnTaskCancel
        '
        Me.btnTaskCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTaskCancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaskCancel.Location = New System.Drawing.Point(327, 5)
        Me.btnTaskCancel.Name = "btnTaskCancel"
        Me.btnTaskCancel.Size = New System.Drawing.Size(171, 31)
        Me.btnTaskCancel.TabIndex = 1
        Me.btnTaskCancel.Text = "Cancel"
        Me.btnTaskCancel.UseVisualStyleBackColor = True
        '
        'btnTaskDone
        '
        Me.btnTaskDone.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTaskDone.Enabled = False
        Me.btnTaskDone.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTaskDone.Location = New System.Drawing.Point(52, 5)
        Me.btnTaskDone.Name = "btnTaskDone"
        Me.btnTaskDone.Size = New System.Drawing.Size(170, 31)
        Me.btnTaskDone.TabIndex = 0
        Me.btnTaskDone.Text = "OK"
        Me.btnTaskDone.UseVisualStyleBackColor = True
        '
        'tabTaskSettings
        '
        Me.tabTaskSettings.Controls.Add(Me.tabNormal)
        Me.tabTaskSettings.Controls.Add(Me.tabAvis)
        Me.tabTaskSettings.Controls.Add(Me.tabVerif)
        Me.tabTaskSettings.Controls.Add(Me.tabGrandeChaleur)
        Me.tabTaskSettings.Controls.Add(Me.tabEnvir)
        Me.tabTaskSettings.Controls.Add(Me.tabBulletin)
        Me.tabTaskSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabTaskSettings.Location = New System.Drawing.Point(10, 133)
        Me.tabTaskSettings.Margin = New System.Windows.Forms.Padding(10)
        Me.tabTaskSettings.Name = "tabTaskSettings"
        Me.tabTaskSettings.SelectedIndex = 0
        Me.tabTaskSettings.Size = New System.Drawing.Size(537, 160)
        Me.tabTaskSettings.TabIndex = 5
        '
        'tabNormal
        '
        Me.tabNormal.Controls.Add(Me.Label1)
        Me.tabNormal.Location = New System.Drawing.Point(4, 25)
        Me.tabNormal.Name = "tabNormal"
        Me.tabNormal.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNormal.Size = New System.Drawing.Size(529, 131)
        Me.tabNormal.TabIndex = 0
        Me.tabNormal.Text = "Normal"
        Me.tabNormal.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(523, 125)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No more settings..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabAvis
        '
        Me.tabAvis.Controls.Add(Me.lblVigilanceGlobalCheckList)
        Me.tabAvis.Controls.Add(Me.Label2)
        Me.tabAvis.Controls.Add(Me.radRed)
        Me.tabAvis.Controls.Add(Me.radOrange)
        Me.tabAvis.Controls.Add(Me.radYellow)
        Me.tabAvis.Controls.Add(Me.radGreen)
        Me.tabAvis.Location = New System.Drawing.Point(4, 25)
        Me.tabAvis.Name = "tabAvis"
        Me.tabAvis.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAvis.Size = New System.Drawing.Size(529, 131)
        Me.tabAvis.TabIndex = 1
        Me.tabAvis.Text = "Set warning level"
        Me.tabAvis.UseVisualStyleBackColor = True
        '
        'lblVigilanceGlobalCheckList
        '
        Me.lblVigilanceGlobalCheckList.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVigilanceGlobalCheckList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVigilanceGlobalCheckList.Location = New System.Drawing.Point(266, 17)
        Me.lblVigilanceGlobalCheckList.Name = "lblVigilanceGlobalCheckList"
        Me.lblVigilanceGlobalCheckList.Size = New System.Drawing.Size(243, 102)
        Me.lblVigilanceGlobalCheckList.TabIndex = 5
        Me.lblVigilanceGlobalCheckList.Text = "Fill in Global check list (F-MET-ALA in case meteoalarm warning status has been s" & _
            "et to Yellow, Orange or Red)"
        Me.lblVigilanceGlobalCheckList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVigilanceGlobalCheckList.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 102)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Please select the warning status:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radRed
        '
        Me.radRed.BackColor = System.Drawing.Color.Red
        Me.radRed.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radRed.Location = New System.Drawing.Point(151, 93)
        Me.radRed.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.radRed.Name = "radRed"
        Me.radRed.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.radRed.Size = New System.Drawing.Size(99, 26)
        Me.radRed.TabIndex = 3
        Me.radRed.Text = "Red"
        Me.radRed.UseVisualStyleBackColor = False
        '
        'radOrange
        '
        Me.radOrange.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.radOrange.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOrange.Location = New System.Drawing.Point(151, 67)
        Me.radOrange.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.radOrange.Name = "radOrange"
        Me.radOrange.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.radOrange.Size = New System.Drawing.Size(99, 26)
        Me.radOrange.TabIndex = 2
        Me.radOrange.Text = "Orange"
        Me.radOrange.UseVisualStyleBackColor = False
        '
        'radYellow
        '
        Me.radYellow.BackColor = System.Drawing.Color.Yellow
        Me.radYellow.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radYellow.Location = New System.Drawing.Point(151, 42)
        Me.radYellow.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.radYellow.Name = "radYellow"
        Me.radYellow.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.radYellow.Size = New System.Drawing.Size(99, 25)
        Me.radYellow.TabIndex = 1
        Me.radYellow.Text = "Yellow"
        Me.radYellow.UseVisualStyleBackColor = False
        '
        'radGreen
        '
        Me.radGreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.radGreen.Checked = True
        Me.radGreen.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radGreen.Location = New System.Drawing.Point(151, 17)
        Me.radGreen.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.radGreen.Name = "radGreen"
        Me.radGreen.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.radGreen.Size = New System.Drawing.Size(99, 25)
        Me.radGreen.TabIndex = 0
        Me.radGreen.TabStop = True
        Me.radGreen.Text = "Green"
        Me.radGreen.UseVisualStyleBackColor = False
        '
        'tabVerif
        '
        Me.tabVerif.Controls.Add(Me.Label4)
        Me.tabVerif.Controls.Add(Me.cbMeteoLux)
        Me.tabVerif.Controls.Add(Me.cbMeteoAlarm)
        Me.tabVerif.Controls.Add(Me.cbAvis)
        Me.tabVerif.Controls.Add(Me.cbTrend)
        Me.tabVerif.Controls.Add(Me.cbLAF)
        Me.tabVerif.Controls.Add(Me.cbTAF)
        Me.tabVerif.Location = New System.Drawing.Point(4, 25)
        Me.tabVerif.Name = "tabVerif"
        Me.tabVerif.Size = New System.Drawing.Size(529, 131)
        Me.tabVerif.TabIndex = 2
        Me.tabVerif.Text = "Vérfication produits"
        Me.tabVerif.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(494, 19)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Vérification des produits et alertes en vigueur:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbMeteoLux
        '
        Me.cbMeteoLux.AutoSize = True
        Me.cbMeteoLux.Location = New System.Drawing.Point(269, 95)
        Me.cbMeteoLux.Name = "cbMeteoLux"
        Me.cbMeteoLux.Size = New System.Drawing.Size(81, 20)
        Me.cbMeteoLux.TabIndex = 5
        Me.cbMeteoLux.Text = "MeteoLux"
        Me.cbMeteoLux.UseVisualStyleBackColor = True
        '
        'cbMeteoAlarm
        '
        Me.cbMeteoAlarm.AutoSize = True
        Me.cbMeteoAlarm.Location = New System.Drawing.Point(270, 69)
        Me.cbMeteoAlarm.Name = "cbMeteoAlarm"
        Me.cbMeteoAlarm.Size = New System.Drawing.Size(96, 20)
        Me.cbMeteoAlarm.TabIndex = 4
        Me.cbMeteoAlarm.Text = "meteoalarm"
        Me.cbMeteoAlarm.UseVisualStyleBackColor = True
        '
        'cbAvis
        '
        Me.cbAvis.AutoSize = True
        Me.cbAvis.Location = New System.Drawing.Point(270, 43)
        Me.cbAvis.Name = "cbAvis"
        Me.cbAvis.Size = New System.Drawing.Size(95, 20)
        Me.cbAvis.TabIndex = 3
        Me.cbAvis.Text = "Avis Bulletin"
        Me.cbAvis.UseVisualStyleBackColor = True
        '
        'cbTrend
        '
        Me.cbTrend.AutoSize = True
        Me.cbTrend.Location = New System.Drawing.Point(110, 95)
        Me.cbTrend.Name = "cbTrend"
        Me.cbTrend.Size = New System.Drawing.Size(61, 20)
        Me.cbTrend.TabIndex = 2
        Me.cbTrend.Text = "Trend"
        Me.cbTrend.UseVisualStyleBackColor = True
        '
        'cbLAF
        '
        Me.cbLAF.AutoSize = True
        Me.cbLAF.Location = New System.Drawing.Point(110, 69)
        Me.cbLAF.Name = "cbLAF"
        Me.cbLAF.Size = New System.Drawing.Size(48, 20)
        Me.cbLAF.TabIndex = 1
        Me.cbLAF.Text = "LAF"
        Me.cbLAF.UseVisualStyleBackColor = True
        '
        'cbTAF
        '
        Me.cbTAF.AutoSize = True
        Me.cbTAF.Location = New System.Drawing.Point(110, 43)
        Me.cbTAF.Name = "cbTAF"
        Me.cbTAF.Size = New System.Drawing.Size(50, 20)
        Me.cbTAF.TabIndex = 0
        Me.cbTAF.Text = "TAF"
        Me.cbTAF.UseVisualStyleBackColor = True
        '
        'tabGrandeChaleur
        '
        Me.tabGrandeChaleur.Controls.Add(Me.radChaleurNon)
        Me.tabGrandeChaleur.Controls.Add(Me.radChaleurOui)
        Me.tabGrandeChaleur.Controls.Add(Me.Label5)
        Me.tabGrandeChaleur.Location = New System.Drawing.Point(4, 25)
        Me.tabGrandeChaleur.Name = "tabGrandeChaleur"
        Me.tabGrandeChaleur.Size = New System.Drawing.Size(529, 131)
        Me.tabGrandeChaleur.TabIndex = 3
        Me.tabGrandeChaleur.Text = "Grande Chaleur"
        Me.tabGrandeChaleur.UseVisualStyleBackColor = True
        '
        'radChaleurNon
        '
        Me.radChaleurNon.AutoSize = True
        Me.radChaleurNon.Location = New System.Drawing.Point(245, 74)
        Me.radChaleurNon.Name = "radChaleurNon"
        Me.radChaleurNon.Size = New System.Drawing.Size(48, 20)
        Me.radChaleurNon.TabIndex = 9
        Me.radChaleurNon.TabStop = True
        Me.radChaleurNon.Text = "Non"
        Me.radChaleurNon.UseVisualStyleBackColor = True
        '
        'radChaleurOui
        '
        Me.radChaleurOui.AutoSize = True
        Me.radChaleurOui.Location = New System.Drawing.Point(245, 48)
        Me.radChaleurOui.Name = "radChaleurOui"
        Me.radChaleurOui.Size = New System.Drawing.Size(45, 20)
        Me.radChaleurOui.TabIndex = 8
        Me.radChaleurOui.TabStop = True
        Me.radChaleurOui.Text = "Oui"
        Me.radChaleurOui.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(494, 19)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Bulletin de grande chaleur:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabEnvir
        '
        Me.tabEnvir.Controls.Add(Me.radEnvirNon)
        Me.tabEnvir.Controls.Add(Me.radEnvirOui)
        Me.tabEnvir.Controls.Add(Me.Label6)
        Me.tabEnvir.Location = New System.Drawing.Point(4, 25)
        Me.tabEnvir.Name = "tabEnvir"
        Me.tabEnvir.Size = New System.Drawing.Size(529, 131)
        Me.tabEnvir.TabIndex = 4
        Me.tabEnvir.Text = "Environnement"
        Me.tabEnvir.UseVisualStyleBackColor = True
        '
        'radEnvirNon
        '
        Me.radEnvirNon.AutoSize = True
        Me.radEnvirNon.Location = New System.Drawing.Point(240, 72)
        Me.radEnvirNon.Name = "radEnvirNon"
        Me.radEnvirNon.Size = New System.Drawing.Size(48, 20)
        Me.radEnvirNon.TabIndex = 11
        Me.radEnvirNon.TabStop = True
        Me.radEnvirNon.Text = "Non"
        Me.radEnvirNon.UseVisualStyleBackColor = True
        '
        'radEnvirOui
        '
        Me.radEnvirOui.AutoSize = True
        Me.radEnvirOui.Location = New System.Drawing.Point(240, 46)
        Me.radEnvirOui.Name = "radEnvirOui"
        Me.radEnvirOui.Size = New System.Drawing.Size(45, 20)
        Me.radEnvirOui.TabIndex = 10
        Me.radEnvirOui.TabStop = True
        Me.radEnvirOui.Text = "Oui"
        Me.radEnvirOui.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(494, 19)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Envoi du Bulletin environnement:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabBulletin
        '
        Me.tabBulletin.Controls.Add(Me.tbBulletinReview)
        Me.tabBulletin.Controls.Add(Me.Label7)
        Me.tabBulletin.Location = New System.Drawing.Point(4, 25)
        Me.tabBulletin.Name = "tabBulletin"
        Me.tabBulletin.Size = New System.Drawing.Size(529, 131)
        Me.tabBulletin.TabIndex = 5
        Me.tabBulletin.Text = "Bulletin Review"
        Me.tabBulletin.UseVisualStyleBackColor = True
        '
        'tbBulletinReview
        '
        Me.tbBulletinReview.Location = New System.Drawing.Point(237, 39)
        Me.tbBulletinReview.MaxLength = 3
        Me.tbBulletinReview.Name = "tbBulletinReview"
        Me.tbBulletinReview.Size = New System.Drawing.Size(53, 23)
        Me.tbBulletinReview.TabIndex = 10
        Me.tbBulletinReview.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(494, 19)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "The bulletin has been reviewed by:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoneNotDone
        '
        Me.pnlDoneNotDone.Controls.Add(Me.radTaskNotNeeded)
        Me.pnlDoneNotDone.Controls.Add(Me.radTaskProblem)
        Me.pnlDoneNotDone.Controls.Add(Me.radTaskDone)
        Me.pnlDoneNotDone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDoneNotDone.Location = New System.Drawing.Point(3, 306)
        Me.pnlDoneNotDone.Name = "pnlDoneNotDone"
        Me.pnlDoneNotDone.Size = New System.Drawing.Size(551, 79)
        Me.pnlDoneNotDone.TabIndex = 6
        '
        'radTaskNotNeeded
        '
        Me.radTaskNotNeeded.AutoSize = True
        Me.radTaskNotNeeded.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radTaskNotNeeded.Location = New System.Drawing.Point(5, 29)
        Me.radTaskNotNeeded.Name = "radTaskNotNeeded"
        Me.radTaskNotNeeded.Size = New System.Drawing.Size(397, 20)
        Me.radTaskNotNeeded.TabIndex = 2
        Me.radTaskNotNeeded.TabStop = True
        Me.radTaskNotNeeded.Text = "There was NO NEED to do the task. (Specify in comments)"
        Me.radTaskNotNeeded.UseVisualStyleBackColor = True
        '
        'radTaskProblem
        '
        Me.radTaskProblem.AutoSize = True
        Me.radTaskProblem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radTaskProblem.Location = New System.Drawing.Point(5, 55)
        Me.radTaskProblem.Name = "radTaskProblem"
        Me.radTaskProblem.Size = New System.Drawing.Size(533, 20)
        Me.radTaskProblem.TabIndex = 1
        Me.radTaskProblem.TabStop = True
        Me.radTaskProblem.Text = "The task COULD NOT be done due to technical problems. (Specify in comments)"
        Me.radTaskProblem.UseVisualStyleBackColor = True
        '
        'radTaskDone
        '
        Me.radTaskDone.AutoSize = True
        Me.radTaskDone.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radTaskDone.Location = New System.Drawing.Point(5, 3)
        Me.radTaskDone.Name = "radTaskDone"
        Me.radTaskDone.Size = New System.Drawing.Size(184, 20)
        Me.radTaskDone.TabIndex = 0
        Me.radTaskDone.TabStop = True
        Me.radTaskDone.Text = "The task has been done."
        Me.radTaskDone.UseVisualStyleBackColor = True
        '
        'frmTaskDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 577)
        Me.Controls.Add(Me.tlpTask)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmTaskDetail"
        Me.Text = "Task Details..."
        Me.tlpTask.ResumeLayout(False)
        Me.tlpTask.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tabTaskSettings.ResumeLayout(False)
        Me.tabNormal.ResumeLayout(False)
        Me.tabAvis.ResumeLayout(False)
        Me.tabVerif.ResumeLayout(False)
        Me.tabVerif.PerformLayout()
        Me.tabGrandeChaleur.ResumeLayout(False)
        Me.tabGrandeChaleur.PerformLayout()
        Me.tabEnvir.ResumeLayout(False)
        Me.tabEnvir.PerformLayout()
        Me.tabBulletin.ResumeLayout(False)
        Me.tabBulletin.PerformLayout()
        Me.pnlDoneNotDone.ResumeLayout(False)
        Me.pnlDoneNotDone.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpTask As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTaskDescription As System.Windows.Forms.Label
    Friend WithEvents lblTask As System.Windows.Forms.Label
    Friend WithEvents lblTaskComment As System.Windows.Forms.Label
    Friend WithEvents tbTaskComment As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTaskCancel As System.Windows.Forms.Button
    Friend WithEvents btnTaskDone As System.Windows.Forms.Button
    Friend WithEvents tabTaskSettings As System.Windows.Forms.TabControl
    Friend WithEvents tabNormal As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tabAvis As System.Windows.Forms.TabPage
    Friend WithEvents lblVigilanceGlobalCheckList As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radRed As System.Windows.Forms.RadioButton
    Friend WithEvents radOrange As System.Windows.Forms.RadioButton
    Friend WithEvents radYellow As System.Windows.Forms.RadioButton
    Friend WithEvents radGreen As System.Windows.Forms.RadioButton
    Friend WithEvents tabVerif As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbMeteoLux As System.Windows.Forms.CheckBox
    Friend WithEvents cbMeteoAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents cbAvis As System.Windows.Forms.CheckBox
    Friend WithEvents cbTrend As System.Windows.Forms.CheckBox
    Friend WithEvents cbLAF As System.Windows.Forms.CheckBox
    Friend WithEvents cbTAF As System.Windows.Forms.CheckBox
    Friend WithEvents tabGrandeChaleur As System.Windows.Forms.TabPage
    Friend WithEvents radChaleurNon As System.Windows.Forms.RadioButton
    Friend WithEvents radChaleurOui As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tabEnvir As System.Windows.Forms.TabPage
    Friend WithEvents radEnvirNon As System.Windows.Forms.RadioButton
    Friend WithEvents radEnvirOui As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlDoneNotDone As System.Windows.Forms.Panel
    Friend WithEvents radTaskProblem As System.Windows.Forms.RadioButton
    Friend WithEvents radTaskDone As System.Windows.Forms.RadioButton
    Friend WithEvents tabBulletin As System.Windows.Forms.TabPage
    Friend WithEvents tbBulletinReview As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents radTaskNotNeeded As System.Windows.Forms.RadioButton

End Class
