<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOI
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
        Me.tlpPOI = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTaskDetails = New System.Windows.Forms.Label()
        Me.lblTaskTitle = New System.Windows.Forms.Label()
        Me.lbPOI = New System.Windows.Forms.ListBox()
        Me.btnSaveList = New System.Windows.Forms.Button()
        Me.pnlPOIDetails = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tbComment = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnPoiSaveAsNew = New System.Windows.Forms.Button()
        Me.btnPoiClear = New System.Windows.Forms.Button()
        Me.btnChangePoiData = New System.Windows.Forms.Button()
        Me.pnlDates = New System.Windows.Forms.Panel()
        Me.datEnd = New System.Windows.Forms.DateTimePicker()
        Me.tbEndHour = New System.Windows.Forms.TextBox()
        Me.tbStartHour = New System.Windows.Forms.TextBox()
        Me.datStart = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlCOntact = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnPoiContactsClearList = New System.Windows.Forms.Button()
        Me.btnPoiContactSaveAsNew = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbFunction = New System.Windows.Forms.TextBox()
        Me.btnSavePoiContactData = New System.Windows.Forms.Button()
        Me.btnPoiContactAddData = New System.Windows.Forms.Button()
        Me.tbContactDataAdd = New System.Windows.Forms.TextBox()
        Me.lbPoiContactData = New System.Windows.Forms.ListBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbPoiContactName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbPoiContacts = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlAuthority = New System.Windows.Forms.Panel()
        Me.radElroTix = New System.Windows.Forms.RadioButton()
        Me.radGarriTec = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUseCorrdinates = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbCities = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbLatitude = New System.Windows.Forms.TextBox()
        Me.tbLongitude = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.pnlPoiButtons = New System.Windows.Forms.Panel()
        Me.btnDeletePOI = New System.Windows.Forms.Button()
        Me.tlpPOI.SuspendLayout()
        Me.pnlPOIDetails.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlDates.SuspendLayout()
        Me.pnlCOntact.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlAuthority.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlPoiButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpPOI
        '
        Me.tlpPOI.ColumnCount = 2
        Me.tlpPOI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.2999!))
        Me.tlpPOI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.7001!))
        Me.tlpPOI.Controls.Add(Me.lblTaskDetails, 1, 0)
        Me.tlpPOI.Controls.Add(Me.lblTaskTitle, 0, 0)
        Me.tlpPOI.Controls.Add(Me.lbPOI, 0, 1)
        Me.tlpPOI.Controls.Add(Me.pnlPOIDetails, 1, 1)
        Me.tlpPOI.Controls.Add(Me.btnSaveList, 1, 2)
        Me.tlpPOI.Controls.Add(Me.pnlPoiButtons, 0, 2)
        Me.tlpPOI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPOI.Location = New System.Drawing.Point(0, 0)
        Me.tlpPOI.Name = "tlpPOI"
        Me.tlpPOI.RowCount = 3
        Me.tlpPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpPOI.Size = New System.Drawing.Size(911, 735)
        Me.tlpPOI.TabIndex = 0
        '
        'lblTaskDetails
        '
        Me.lblTaskDetails.AutoSize = True
        Me.lblTaskDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaskDetails.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDetails.Location = New System.Drawing.Point(323, 3)
        Me.lblTaskDetails.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.lblTaskDetails.Name = "lblTaskDetails"
        Me.lblTaskDetails.Size = New System.Drawing.Size(586, 26)
        Me.lblTaskDetails.TabIndex = 3
        Me.lblTaskDetails.Text = "Selected POI Details"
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
        Me.lblTaskTitle.Size = New System.Drawing.Size(317, 26)
        Me.lblTaskTitle.TabIndex = 2
        Me.lblTaskTitle.Text = "POI List (click for details)"
        Me.lblTaskTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPOI
        '
        Me.lbPOI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbPOI.FormattingEnabled = True
        Me.lbPOI.ItemHeight = 16
        Me.lbPOI.Location = New System.Drawing.Point(3, 35)
        Me.lbPOI.Name = "lbPOI"
        Me.lbPOI.Size = New System.Drawing.Size(315, 647)
        Me.lbPOI.TabIndex = 0
        '
        'btnSaveList
        '
        Me.btnSaveList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSaveList.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveList.Location = New System.Drawing.Point(324, 688)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(584, 44)
        Me.btnSaveList.TabIndex = 4
        Me.btnSaveList.Text = "Save complete POI list"
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'pnlPOIDetails
        '
        Me.pnlPOIDetails.Controls.Add(Me.Panel3)
        Me.pnlPOIDetails.Controls.Add(Me.btnPoiSaveAsNew)
        Me.pnlPOIDetails.Controls.Add(Me.btnPoiClear)
        Me.pnlPOIDetails.Controls.Add(Me.btnChangePoiData)
        Me.pnlPOIDetails.Controls.Add(Me.pnlDates)
        Me.pnlPOIDetails.Controls.Add(Me.pnlCOntact)
        Me.pnlPOIDetails.Controls.Add(Me.pnlAuthority)
        Me.pnlPOIDetails.Controls.Add(Me.Panel1)
        Me.pnlPOIDetails.Controls.Add(Me.Label1)
        Me.pnlPOIDetails.Controls.Add(Me.tbName)
        Me.pnlPOIDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPOIDetails.Location = New System.Drawing.Point(324, 35)
        Me.pnlPOIDetails.Name = "pnlPOIDetails"
        Me.pnlPOIDetails.Size = New System.Drawing.Size(584, 647)
        Me.pnlPOIDetails.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.tbComment)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Location = New System.Drawing.Point(3, 552)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(577, 53)
        Me.Panel3.TabIndex = 10
        '
        'tbComment
        '
        Me.tbComment.Location = New System.Drawing.Point(72, 6)
        Me.tbComment.Multiline = True
        Me.tbComment.Name = "tbComment"
        Me.tbComment.Size = New System.Drawing.Size(500, 36)
        Me.tbComment.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 9)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Comment:"
        '
        'btnPoiSaveAsNew
        '
        Me.btnPoiSaveAsNew.Location = New System.Drawing.Point(371, 611)
        Me.btnPoiSaveAsNew.Name = "btnPoiSaveAsNew"
        Me.btnPoiSaveAsNew.Size = New System.Drawing.Size(178, 33)
        Me.btnPoiSaveAsNew.TabIndex = 8
        Me.btnPoiSaveAsNew.Text = "Save as new Poi"
        Me.btnPoiSaveAsNew.UseVisualStyleBackColor = True
        '
        'btnPoiClear
        '
        Me.btnPoiClear.Location = New System.Drawing.Point(187, 611)
        Me.btnPoiClear.Name = "btnPoiClear"
        Me.btnPoiClear.Size = New System.Drawing.Size(178, 33)
        Me.btnPoiClear.TabIndex = 7
        Me.btnPoiClear.Text = "clear fields"
        Me.btnPoiClear.UseVisualStyleBackColor = True
        '
        'btnChangePoiData
        '
        Me.btnChangePoiData.Enabled = False
        Me.btnChangePoiData.Location = New System.Drawing.Point(3, 611)
        Me.btnChangePoiData.Name = "btnChangePoiData"
        Me.btnChangePoiData.Size = New System.Drawing.Size(178, 33)
        Me.btnChangePoiData.TabIndex = 6
        Me.btnChangePoiData.Text = "Change Poi Data"
        Me.btnChangePoiData.UseVisualStyleBackColor = True
        '
        'pnlDates
        '
        Me.pnlDates.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlDates.Controls.Add(Me.datEnd)
        Me.pnlDates.Controls.Add(Me.tbEndHour)
        Me.pnlDates.Controls.Add(Me.tbStartHour)
        Me.pnlDates.Controls.Add(Me.datStart)
        Me.pnlDates.Controls.Add(Me.Label11)
        Me.pnlDates.Controls.Add(Me.Label10)
        Me.pnlDates.Location = New System.Drawing.Point(341, 97)
        Me.pnlDates.Name = "pnlDates"
        Me.pnlDates.Size = New System.Drawing.Size(236, 77)
        Me.pnlDates.TabIndex = 5
        '
        'datEnd
        '
        Me.datEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.datEnd.Location = New System.Drawing.Point(57, 42)
        Me.datEnd.Name = "datEnd"
        Me.datEnd.Size = New System.Drawing.Size(103, 23)
        Me.datEnd.TabIndex = 5
        '
        'tbEndHour
        '
        Me.tbEndHour.Location = New System.Drawing.Point(166, 42)
        Me.tbEndHour.MaxLength = 5
        Me.tbEndHour.Name = "tbEndHour"
        Me.tbEndHour.Size = New System.Drawing.Size(55, 23)
        Me.tbEndHour.TabIndex = 4
        Me.tbEndHour.Text = "00:00"
        Me.tbEndHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbStartHour
        '
        Me.tbStartHour.Location = New System.Drawing.Point(166, 13)
        Me.tbStartHour.MaxLength = 5
        Me.tbStartHour.Name = "tbStartHour"
        Me.tbStartHour.Size = New System.Drawing.Size(55, 23)
        Me.tbStartHour.TabIndex = 3
        Me.tbStartHour.Text = "00:00"
        Me.tbStartHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'datStart
        '
        Me.datStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.datStart.Location = New System.Drawing.Point(57, 13)
        Me.datStart.Name = "datStart"
        Me.datStart.Size = New System.Drawing.Size(103, 23)
        Me.datStart.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "End:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Start:"
        '
        'pnlCOntact
        '
        Me.pnlCOntact.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlCOntact.Controls.Add(Me.Label12)
        Me.pnlCOntact.Controls.Add(Me.Panel2)
        Me.pnlCOntact.Controls.Add(Me.Label6)
        Me.pnlCOntact.Controls.Add(Me.lbPoiContacts)
        Me.pnlCOntact.Controls.Add(Me.Label5)
        Me.pnlCOntact.Location = New System.Drawing.Point(3, 262)
        Me.pnlCOntact.Name = "pnlCOntact"
        Me.pnlCOntact.Size = New System.Drawing.Size(574, 284)
        Me.pnlCOntact.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(135, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 26)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Left Click: see details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Doubleclick: delete"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.btnPoiContactsClearList)
        Me.Panel2.Controls.Add(Me.btnPoiContactSaveAsNew)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.tbFunction)
        Me.Panel2.Controls.Add(Me.btnSavePoiContactData)
        Me.Panel2.Controls.Add(Me.btnPoiContactAddData)
        Me.Panel2.Controls.Add(Me.tbContactDataAdd)
        Me.Panel2.Controls.Add(Me.lbPoiContactData)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.tbPoiContactName)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(262, 9)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(297, 265)
        Me.Panel2.TabIndex = 4
        '
        'btnPoiContactsClearList
        '
        Me.btnPoiContactsClearList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPoiContactsClearList.Location = New System.Drawing.Point(120, 208)
        Me.btnPoiContactsClearList.Name = "btnPoiContactsClearList"
        Me.btnPoiContactsClearList.Size = New System.Drawing.Size(65, 43)
        Me.btnPoiContactsClearList.TabIndex = 14
        Me.btnPoiContactsClearList.Text = "clear fields"
        Me.btnPoiContactsClearList.UseVisualStyleBackColor = True
        '
        'btnPoiContactSaveAsNew
        '
        Me.btnPoiContactSaveAsNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPoiContactSaveAsNew.Location = New System.Drawing.Point(194, 208)
        Me.btnPoiContactSaveAsNew.Name = "btnPoiContactSaveAsNew"
        Me.btnPoiContactSaveAsNew.Size = New System.Drawing.Size(90, 43)
        Me.btnPoiContactSaveAsNew.TabIndex = 13
        Me.btnPoiContactSaveAsNew.Text = "Save as New contact"
        Me.btnPoiContactSaveAsNew.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 16)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "function:"
        '
        'tbFunction
        '
        Me.tbFunction.Location = New System.Drawing.Point(73, 68)
        Me.tbFunction.Name = "tbFunction"
        Me.tbFunction.Size = New System.Drawing.Size(211, 23)
        Me.tbFunction.TabIndex = 11
        '
        'btnSavePoiContactData
        '
        Me.btnSavePoiContactData.Enabled = False
        Me.btnSavePoiContactData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSavePoiContactData.Location = New System.Drawing.Point(12, 208)
        Me.btnSavePoiContactData.Name = "btnSavePoiContactData"
        Me.btnSavePoiContactData.Size = New System.Drawing.Size(102, 43)
        Me.btnSavePoiContactData.TabIndex = 10
        Me.btnSavePoiContactData.Text = "Change contact data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSavePoiContactData.UseVisualStyleBackColor = True
        '
        'btnPoiContactAddData
        '
        Me.btnPoiContactAddData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoiContactAddData.Location = New System.Drawing.Point(238, 179)
        Me.btnPoiContactAddData.Name = "btnPoiContactAddData"
        Me.btnPoiContactAddData.Size = New System.Drawing.Size(46, 23)
        Me.btnPoiContactAddData.TabIndex = 9
        Me.btnPoiContactAddData.Text = "add"
        Me.btnPoiContactAddData.UseVisualStyleBackColor = True
        '
        'tbContactDataAdd
        '
        Me.tbContactDataAdd.Location = New System.Drawing.Point(12, 179)
        Me.tbContactDataAdd.Name = "tbContactDataAdd"
        Me.tbContactDataAdd.Size = New System.Drawing.Size(220, 23)
        Me.tbContactDataAdd.TabIndex = 8
        '
        'lbPoiContactData
        '
        Me.lbPoiContactData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPoiContactData.FormattingEnabled = True
        Me.lbPoiContactData.Location = New System.Drawing.Point(12, 117)
        Me.lbPoiContactData.Name = "lbPoiContactData"
        Me.lbPoiContactData.Size = New System.Drawing.Size(272, 56)
        Me.lbPoiContactData.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 101)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(182, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Contact data (doubleclick to delete):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 16)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "name:"
        '
        'tbPoiContactName
        '
        Me.tbPoiContactName.Location = New System.Drawing.Point(60, 39)
        Me.tbPoiContactName.Name = "tbPoiContactName"
        Me.tbPoiContactName.Size = New System.Drawing.Size(224, 23)
        Me.tbPoiContactName.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Contact details:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(233, 34)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Contacts MUST be listed by descending priority:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbPoiContacts
        '
        Me.lbPoiContacts.FormattingEnabled = True
        Me.lbPoiContacts.ItemHeight = 16
        Me.lbPoiContacts.Location = New System.Drawing.Point(13, 75)
        Me.lbPoiContacts.Name = "lbPoiContacts"
        Me.lbPoiContacts.Size = New System.Drawing.Size(230, 196)
        Me.lbPoiContacts.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Contact(s):"
        '
        'pnlAuthority
        '
        Me.pnlAuthority.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlAuthority.Controls.Add(Me.radElroTix)
        Me.pnlAuthority.Controls.Add(Me.radGarriTec)
        Me.pnlAuthority.Location = New System.Drawing.Point(341, 36)
        Me.pnlAuthority.Name = "pnlAuthority"
        Me.pnlAuthority.Size = New System.Drawing.Size(236, 55)
        Me.pnlAuthority.TabIndex = 3
        '
        'radElroTix
        '
        Me.radElroTix.AutoSize = True
        Me.radElroTix.Location = New System.Drawing.Point(13, 29)
        Me.radElroTix.Name = "radElroTix"
        Me.radElroTix.Size = New System.Drawing.Size(118, 20)
        Me.radElroTix.TabIndex = 1
        Me.radElroTix.Text = "contact ElroTix"
        Me.radElroTix.UseVisualStyleBackColor = True
        '
        'radGarriTec
        '
        Me.radGarriTec.AutoSize = True
        Me.radGarriTec.Checked = True
        Me.radGarriTec.Location = New System.Drawing.Point(13, 3)
        Me.radGarriTec.Name = "radGarriTec"
        Me.radGarriTec.Size = New System.Drawing.Size(191, 20)
        Me.radGarriTec.TabIndex = 0
        Me.radGarriTec.TabStop = True
        Me.radGarriTec.Text = "direct Contact with GarriTec"
        Me.radGarriTec.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnUseCorrdinates)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lbCities)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.tbLatitude)
        Me.Panel1.Controls.Add(Me.tbLongitude)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(3, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(332, 220)
        Me.Panel1.TabIndex = 2
        '
        'btnUseCorrdinates
        '
        Me.btnUseCorrdinates.Location = New System.Drawing.Point(13, 180)
        Me.btnUseCorrdinates.Name = "btnUseCorrdinates"
        Me.btnUseCorrdinates.Size = New System.Drawing.Size(147, 26)
        Me.btnUseCorrdinates.TabIndex = 7
        Me.btnUseCorrdinates.Text = "use this coordinates"
        Me.btnUseCorrdinates.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(282, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "select coordinates from list (type letter to jump to entry):"
        '
        'lbCities
        '
        Me.lbCities.FormattingEnabled = True
        Me.lbCities.ItemHeight = 16
        Me.lbCities.Location = New System.Drawing.Point(13, 58)
        Me.lbCities.Name = "lbCities"
        Me.lbCities.Size = New System.Drawing.Size(304, 116)
        Me.lbCities.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Latitude:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(177, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Longitude:"
        '
        'tbLatitude
        '
        Me.tbLatitude.Location = New System.Drawing.Point(79, 8)
        Me.tbLatitude.Name = "tbLatitude"
        Me.tbLatitude.Size = New System.Drawing.Size(66, 23)
        Me.tbLatitude.TabIndex = 2
        '
        'tbLongitude
        '
        Me.tbLongitude.Location = New System.Drawing.Point(251, 8)
        Me.tbLongitude.Name = "tbLongitude"
        Me.tbLongitude.Size = New System.Drawing.Size(66, 23)
        Me.tbLongitude.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name:"
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(65, 7)
        Me.tbName.MaxLength = 50
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(372, 23)
        Me.tbName.TabIndex = 0
        '
        'pnlPoiButtons
        '
        Me.pnlPoiButtons.Controls.Add(Me.btnDeletePOI)
        Me.pnlPoiButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPoiButtons.Location = New System.Drawing.Point(0, 685)
        Me.pnlPoiButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlPoiButtons.Name = "pnlPoiButtons"
        Me.pnlPoiButtons.Size = New System.Drawing.Size(321, 50)
        Me.pnlPoiButtons.TabIndex = 6
        '
        'btnDeletePOI
        '
        Me.btnDeletePOI.Location = New System.Drawing.Point(3, 3)
        Me.btnDeletePOI.Name = "btnDeletePOI"
        Me.btnDeletePOI.Size = New System.Drawing.Size(145, 44)
        Me.btnDeletePOI.TabIndex = 0
        Me.btnDeletePOI.Text = "Delete selected POI"
        Me.btnDeletePOI.UseVisualStyleBackColor = True
        '
        'frmPOI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 735)
        Me.Controls.Add(Me.tlpPOI)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmPOI"
        Me.Text = "POI Manager"
        Me.tlpPOI.ResumeLayout(False)
        Me.tlpPOI.PerformLayout()
        Me.pnlPOIDetails.ResumeLayout(False)
        Me.pnlPOIDetails.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlDates.ResumeLayout(False)
        Me.pnlDates.PerformLayout()
        Me.pnlCOntact.ResumeLayout(False)
        Me.pnlCOntact.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlAuthority.ResumeLayout(False)
        Me.pnlAuthority.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlPoiButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpPOI As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbPOI As System.Windows.Forms.ListBox
    Friend WithEvents lblTaskTitle As System.Windows.Forms.Label
    Friend WithEvents lblTaskDetails As System.Windows.Forms.Label
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents pnlPOIDetails As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbCities As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbLatitude As System.Windows.Forms.TextBox
    Friend WithEvents tbLongitude As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents pnlAuthority As System.Windows.Forms.Panel
    Friend WithEvents radElroTix As System.Windows.Forms.RadioButton
    Friend WithEvents radGarriTec As System.Windows.Forms.RadioButton
    Friend WithEvents pnlCOntact As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnPoiContactAddData As System.Windows.Forms.Button
    Friend WithEvents tbContactDataAdd As System.Windows.Forms.TextBox
    Friend WithEvents lbPoiContactData As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbPoiContactName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbPoiContacts As System.Windows.Forms.ListBox
    Friend WithEvents pnlDates As System.Windows.Forms.Panel
    Friend WithEvents datEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbEndHour As System.Windows.Forms.TextBox
    Friend WithEvents tbStartHour As System.Windows.Forms.TextBox
    Friend WithEvents datStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnUseCorrdinates As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnSavePoiContactData As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbFunction As System.Windows.Forms.TextBox
    Friend WithEvents btnChangePoiData As System.Windows.Forms.Button
    Friend WithEvents btnPoiContactSaveAsNew As System.Windows.Forms.Button
    Friend WithEvents btnPoiContactsClearList As System.Windows.Forms.Button
    Friend WithEvents btnPoiClear As System.Windows.Forms.Button
    Friend WithEvents btnPoiSaveAsNew As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tbComment As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlPoiButtons As System.Windows.Forms.Panel
    Friend WithEvents btnDeletePOI As System.Windows.Forms.Button
End Class
