<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskManager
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSaveList = New System.Windows.Forms.Button()
        Me.lblTaskDetails = New System.Windows.Forms.Label()
        Me.lblTaskTitle = New System.Windows.Forms.Label()
        Me.lbTasks = New System.Windows.Forms.ListBox()
        Me.pnlTaskDetails = New System.Windows.Forms.Panel()
        Me.pnlExplications = New System.Windows.Forms.Panel()
        Me.tbExplications = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlAdvance = New System.Windows.Forms.Panel()
        Me.tbMinutes = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlDateLimit = New System.Windows.Forms.Panel()
        Me.datEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblEnd = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.datStart = New System.Windows.Forms.DateTimePicker()
        Me.cbDateLimit = New System.Windows.Forms.CheckBox()
        Me.pnlTimes = New System.Windows.Forms.Panel()
        Me.cbUTCTimes = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbTimes = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radBrief = New System.Windows.Forms.RadioButton()
        Me.radPrevi = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlDays = New System.Windows.Forms.Panel()
        Me.radTaskDoneSelect = New System.Windows.Forms.RadioButton()
        Me.clbWeekDays = New System.Windows.Forms.CheckedListBox()
        Me.radTaskEveryDay = New System.Windows.Forms.RadioButton()
        Me.btnChangeTaskSettings = New System.Windows.Forms.Button()
        Me.tbTaskDescription = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnSaveAsNew = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbCode = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlTaskDetails.SuspendLayout()
        Me.pnlExplications.SuspendLayout()
        Me.pnlAdvance.SuspendLayout()
        Me.pnlDateLimit.SuspendLayout()
        Me.pnlTimes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlDays.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.73684!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.26316!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnSaveList, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTaskDetails, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTaskTitle, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbTasks, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlTaskDetails, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(684, 698)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnSaveList
        '
        Me.btnSaveList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSaveList.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveList.Location = New System.Drawing.Point(3, 656)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(299, 39)
        Me.btnSaveList.TabIndex = 1
        Me.btnSaveList.Text = "Save complete task list"
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'lblTaskDetails
        '
        Me.lblTaskDetails.AutoSize = True
        Me.lblTaskDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaskDetails.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDetails.Location = New System.Drawing.Point(307, 3)
        Me.lblTaskDetails.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.lblTaskDetails.Name = "lblTaskDetails"
        Me.lblTaskDetails.Size = New System.Drawing.Size(375, 27)
        Me.lblTaskDetails.TabIndex = 2
        Me.lblTaskDetails.Text = "Selected Task Details"
        Me.lblTaskDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTaskTitle
        '
        Me.lblTaskTitle.AutoSize = True
        Me.lblTaskTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaskTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskTitle.Location = New System.Drawing.Point(2, 3)
        Me.lblTaskTitle.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.lblTaskTitle.Name = "lblTaskTitle"
        Me.lblTaskTitle.Size = New System.Drawing.Size(301, 27)
        Me.lblTaskTitle.TabIndex = 1
        Me.lblTaskTitle.Text = "Task List (click for details)"
        Me.lblTaskTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbTasks
        '
        Me.lbTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTasks.FormattingEnabled = True
        Me.lbTasks.ItemHeight = 16
        Me.lbTasks.Location = New System.Drawing.Point(3, 36)
        Me.lbTasks.Name = "lbTasks"
        Me.lbTasks.Size = New System.Drawing.Size(299, 614)
        Me.lbTasks.TabIndex = 0
        '
        'pnlTaskDetails
        '
        Me.pnlTaskDetails.Controls.Add(Me.tbCode)
        Me.pnlTaskDetails.Controls.Add(Me.Label7)
        Me.pnlTaskDetails.Controls.Add(Me.btnSaveAsNew)
        Me.pnlTaskDetails.Controls.Add(Me.btnClear)
        Me.pnlTaskDetails.Controls.Add(Me.pnlExplications)
        Me.pnlTaskDetails.Controls.Add(Me.pnlAdvance)
        Me.pnlTaskDetails.Controls.Add(Me.pnlDateLimit)
        Me.pnlTaskDetails.Controls.Add(Me.pnlTimes)
        Me.pnlTaskDetails.Controls.Add(Me.Panel1)
        Me.pnlTaskDetails.Controls.Add(Me.pnlDays)
        Me.pnlTaskDetails.Controls.Add(Me.btnChangeTaskSettings)
        Me.pnlTaskDetails.Controls.Add(Me.tbTaskDescription)
        Me.pnlTaskDetails.Controls.Add(Me.Label1)
        Me.pnlTaskDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTaskDetails.Location = New System.Drawing.Point(308, 36)
        Me.pnlTaskDetails.Name = "pnlTaskDetails"
        Me.pnlTaskDetails.Size = New System.Drawing.Size(373, 614)
        Me.pnlTaskDetails.TabIndex = 3
        Me.pnlTaskDetails.Visible = False
        '
        'pnlExplications
        '
        Me.pnlExplications.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlExplications.Controls.Add(Me.tbExplications)
        Me.pnlExplications.Controls.Add(Me.Label6)
        Me.pnlExplications.Location = New System.Drawing.Point(6, 437)
        Me.pnlExplications.Name = "pnlExplications"
        Me.pnlExplications.Size = New System.Drawing.Size(362, 132)
        Me.pnlExplications.TabIndex = 14
        '
        'tbExplications
        '
        Me.tbExplications.Location = New System.Drawing.Point(10, 28)
        Me.tbExplications.Multiline = True
        Me.tbExplications.Name = "tbExplications"
        Me.tbExplications.Size = New System.Drawing.Size(343, 90)
        Me.tbExplications.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Additional explications:"
        '
        'pnlAdvance
        '
        Me.pnlAdvance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAdvance.Controls.Add(Me.tbMinutes)
        Me.pnlAdvance.Controls.Add(Me.Label5)
        Me.pnlAdvance.Location = New System.Drawing.Point(6, 398)
        Me.pnlAdvance.Name = "pnlAdvance"
        Me.pnlAdvance.Size = New System.Drawing.Size(362, 33)
        Me.pnlAdvance.TabIndex = 13
        '
        'tbMinutes
        '
        Me.tbMinutes.Location = New System.Drawing.Point(301, 5)
        Me.tbMinutes.MaxLength = 3
        Me.tbMinutes.Name = "tbMinutes"
        Me.tbMinutes.Size = New System.Drawing.Size(48, 23)
        Me.tbMinutes.TabIndex = 1
        Me.tbMinutes.Text = "30"
        Me.tbMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(277, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Time that task is shown in advance (minutes):"
        '
        'pnlDateLimit
        '
        Me.pnlDateLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlDateLimit.Controls.Add(Me.datEnd)
        Me.pnlDateLimit.Controls.Add(Me.lblEnd)
        Me.pnlDateLimit.Controls.Add(Me.lblStart)
        Me.pnlDateLimit.Controls.Add(Me.datStart)
        Me.pnlDateLimit.Controls.Add(Me.cbDateLimit)
        Me.pnlDateLimit.Location = New System.Drawing.Point(191, 153)
        Me.pnlDateLimit.Name = "pnlDateLimit"
        Me.pnlDateLimit.Size = New System.Drawing.Size(180, 104)
        Me.pnlDateLimit.TabIndex = 12
        '
        'datEnd
        '
        Me.datEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.datEnd.Location = New System.Drawing.Point(65, 65)
        Me.datEnd.Name = "datEnd"
        Me.datEnd.Size = New System.Drawing.Size(104, 23)
        Me.datEnd.TabIndex = 4
        '
        'lblEnd
        '
        Me.lblEnd.Location = New System.Drawing.Point(15, 70)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(44, 16)
        Me.lblEnd.TabIndex = 3
        Me.lblEnd.Text = "to:"
        Me.lblEnd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(13, 41)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(46, 18)
        Me.lblStart.TabIndex = 2
        Me.lblStart.Text = "from:"
        Me.lblStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'datStart
        '
        Me.datStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.datStart.Location = New System.Drawing.Point(65, 36)
        Me.datStart.Name = "datStart"
        Me.datStart.Size = New System.Drawing.Size(104, 23)
        Me.datStart.TabIndex = 1
        '
        'cbDateLimit
        '
        Me.cbDateLimit.AutoSize = True
        Me.cbDateLimit.Location = New System.Drawing.Point(8, 10)
        Me.cbDateLimit.Name = "cbDateLimit"
        Me.cbDateLimit.Size = New System.Drawing.Size(159, 20)
        Me.cbDateLimit.TabIndex = 0
        Me.cbDateLimit.Text = "the task has date limits"
        Me.cbDateLimit.UseVisualStyleBackColor = True
        '
        'pnlTimes
        '
        Me.pnlTimes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlTimes.Controls.Add(Me.cbUTCTimes)
        Me.pnlTimes.Controls.Add(Me.Label3)
        Me.pnlTimes.Controls.Add(Me.Label2)
        Me.pnlTimes.Controls.Add(Me.tbTimes)
        Me.pnlTimes.Location = New System.Drawing.Point(6, 263)
        Me.pnlTimes.Name = "pnlTimes"
        Me.pnlTimes.Size = New System.Drawing.Size(365, 129)
        Me.pnlTimes.TabIndex = 11
        '
        'cbUTCTimes
        '
        Me.cbUTCTimes.AutoSize = True
        Me.cbUTCTimes.Location = New System.Drawing.Point(9, 106)
        Me.cbUTCTimes.Name = "cbUTCTimes"
        Me.cbUTCTimes.Size = New System.Drawing.Size(267, 20)
        Me.cbUTCTimes.TabIndex = 8
        Me.cbUTCTimes.Text = "times are in UTC (local time if unchecked)"
        Me.cbUTCTimes.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(201, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Example: 08:00, 10:00, 12:00"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(356, 34)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Task is done on following times: (Format: 10:00, sperate by comma)"
        '
        'tbTimes
        '
        Me.tbTimes.Location = New System.Drawing.Point(9, 45)
        Me.tbTimes.Multiline = True
        Me.tbTimes.Name = "tbTimes"
        Me.tbTimes.Size = New System.Drawing.Size(344, 60)
        Me.tbTimes.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.radBrief)
        Me.Panel1.Controls.Add(Me.radPrevi)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(190, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(181, 85)
        Me.Panel1.TabIndex = 10
        '
        'radBrief
        '
        Me.radBrief.AutoSize = True
        Me.radBrief.Location = New System.Drawing.Point(15, 55)
        Me.radBrief.Name = "radBrief"
        Me.radBrief.Size = New System.Drawing.Size(134, 20)
        Me.radBrief.TabIndex = 2
        Me.radBrief.Text = "the briefer position"
        Me.radBrief.UseVisualStyleBackColor = True
        '
        'radPrevi
        '
        Me.radPrevi.AutoSize = True
        Me.radPrevi.Checked = True
        Me.radPrevi.Location = New System.Drawing.Point(15, 29)
        Me.radPrevi.Name = "radPrevi"
        Me.radPrevi.Size = New System.Drawing.Size(154, 20)
        Me.radPrevi.TabIndex = 1
        Me.radPrevi.TabStop = True
        Me.radPrevi.Text = "the forecaster position"
        Me.radPrevi.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Task has to be done by:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlDays
        '
        Me.pnlDays.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlDays.Controls.Add(Me.radTaskDoneSelect)
        Me.pnlDays.Controls.Add(Me.clbWeekDays)
        Me.pnlDays.Controls.Add(Me.radTaskEveryDay)
        Me.pnlDays.Location = New System.Drawing.Point(6, 62)
        Me.pnlDays.Name = "pnlDays"
        Me.pnlDays.Size = New System.Drawing.Size(178, 195)
        Me.pnlDays.TabIndex = 9
        '
        'radTaskDoneSelect
        '
        Me.radTaskDoneSelect.AutoSize = True
        Me.radTaskDoneSelect.Location = New System.Drawing.Point(12, 29)
        Me.radTaskDoneSelect.Name = "radTaskDoneSelect"
        Me.radTaskDoneSelect.Size = New System.Drawing.Size(148, 20)
        Me.radTaskDoneSelect.TabIndex = 4
        Me.radTaskDoneSelect.Text = "Task is only done on:"
        Me.radTaskDoneSelect.UseVisualStyleBackColor = True
        '
        'clbWeekDays
        '
        Me.clbWeekDays.CheckOnClick = True
        Me.clbWeekDays.FormattingEnabled = True
        Me.clbWeekDays.Location = New System.Drawing.Point(12, 55)
        Me.clbWeekDays.Name = "clbWeekDays"
        Me.clbWeekDays.Size = New System.Drawing.Size(157, 130)
        Me.clbWeekDays.TabIndex = 2
        '
        'radTaskEveryDay
        '
        Me.radTaskEveryDay.AutoSize = True
        Me.radTaskEveryDay.Checked = True
        Me.radTaskEveryDay.Location = New System.Drawing.Point(12, 3)
        Me.radTaskEveryDay.Name = "radTaskEveryDay"
        Me.radTaskEveryDay.Size = New System.Drawing.Size(157, 20)
        Me.radTaskEveryDay.TabIndex = 3
        Me.radTaskEveryDay.TabStop = True
        Me.radTaskEveryDay.Text = "Task is done every day"
        Me.radTaskEveryDay.UseVisualStyleBackColor = True
        '
        'btnChangeTaskSettings
        '
        Me.btnChangeTaskSettings.Location = New System.Drawing.Point(6, 575)
        Me.btnChangeTaskSettings.Name = "btnChangeTaskSettings"
        Me.btnChangeTaskSettings.Size = New System.Drawing.Size(148, 32)
        Me.btnChangeTaskSettings.TabIndex = 8
        Me.btnChangeTaskSettings.Text = "Change current Task"
        Me.btnChangeTaskSettings.UseVisualStyleBackColor = True
        '
        'tbTaskDescription
        '
        Me.tbTaskDescription.Location = New System.Drawing.Point(115, 3)
        Me.tbTaskDescription.Name = "tbTaskDescription"
        Me.tbTaskDescription.Size = New System.Drawing.Size(256, 23)
        Me.tbTaskDescription.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Task description:"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(288, 575)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 32)
        Me.btnClear.TabIndex = 15
        Me.btnClear.Text = "Clear fields"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSaveAsNew
        '
        Me.btnSaveAsNew.Location = New System.Drawing.Point(160, 575)
        Me.btnSaveAsNew.Name = "btnSaveAsNew"
        Me.btnSaveAsNew.Size = New System.Drawing.Size(122, 32)
        Me.btnSaveAsNew.TabIndex = 16
        Me.btnSaveAsNew.Text = "Save as New Task"
        Me.btnSaveAsNew.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Task Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbCode
        '
        Me.tbCode.Location = New System.Drawing.Point(115, 32)
        Me.tbCode.MaxLength = 3
        Me.tbCode.Name = "tbCode"
        Me.tbCode.Size = New System.Drawing.Size(60, 23)
        Me.tbCode.TabIndex = 18
        Me.tbCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmTaskManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 698)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTaskManager"
        Me.Text = "Task Manager"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.pnlTaskDetails.ResumeLayout(False)
        Me.pnlTaskDetails.PerformLayout()
        Me.pnlExplications.ResumeLayout(False)
        Me.pnlExplications.PerformLayout()
        Me.pnlAdvance.ResumeLayout(False)
        Me.pnlAdvance.PerformLayout()
        Me.pnlDateLimit.ResumeLayout(False)
        Me.pnlDateLimit.PerformLayout()
        Me.pnlTimes.ResumeLayout(False)
        Me.pnlTimes.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlDays.ResumeLayout(False)
        Me.pnlDays.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTaskDetails As System.Windows.Forms.Label
    Friend WithEvents lblTaskTitle As System.Windows.Forms.Label
    Friend WithEvents lbTasks As System.Windows.Forms.ListBox
    Friend WithEvents pnlTaskDetails As System.Windows.Forms.Panel
    Friend WithEvents clbWeekDays As System.Windows.Forms.CheckedListBox
    Friend WithEvents tbTaskDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radTaskDoneSelect As System.Windows.Forms.RadioButton
    Friend WithEvents radTaskEveryDay As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlTimes As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbTimes As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radBrief As System.Windows.Forms.RadioButton
    Friend WithEvents radPrevi As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlDays As System.Windows.Forms.Panel
    Friend WithEvents btnChangeTaskSettings As System.Windows.Forms.Button
    Friend WithEvents cbUTCTimes As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents pnlDateLimit As System.Windows.Forms.Panel
    Friend WithEvents datEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents datStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbDateLimit As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAdvance As System.Windows.Forms.Panel
    Friend WithEvents tbMinutes As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlExplications As System.Windows.Forms.Panel
    Friend WithEvents tbExplications As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSaveAsNew As System.Windows.Forms.Button
    Friend WithEvents tbCode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
