<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMapManager
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpMapManager = New System.Windows.Forms.TableLayoutPanel
        Me.btnSaveList = New System.Windows.Forms.Button
        Me.lblTaskTitle = New System.Windows.Forms.Label
        Me.lbMaps = New System.Windows.Forms.ListBox
        Me.lblTaskDetails = New System.Windows.Forms.Label
        Me.pnlMapDetails = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnAddAsNewMap = New System.Windows.Forms.Button
        Me.btnClearFields = New System.Windows.Forms.Button
        Me.btnSaveMapData = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.pnlPictureProperties = New System.Windows.Forms.Panel
        Me.btnPreview = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbLeftLongitude = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbTopLatitude = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbBottomLatitude = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbRightLongitude = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbTopBorder = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbBottomBorder = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbLeftBorder = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbRightBorder = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbPictureSize = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbRemoteFilename = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbFileName = New System.Windows.Forms.TextBox
        Me.tbProductName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.tlpMapManager.SuspendLayout()
        Me.pnlMapDetails.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPictureProperties.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMapManager
        '
        Me.tlpMapManager.ColumnCount = 2
        Me.tlpMapManager.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 273.0!))
        Me.tlpMapManager.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMapManager.Controls.Add(Me.btnSaveList, 0, 2)
        Me.tlpMapManager.Controls.Add(Me.lblTaskTitle, 0, 0)
        Me.tlpMapManager.Controls.Add(Me.lbMaps, 0, 1)
        Me.tlpMapManager.Controls.Add(Me.lblTaskDetails, 1, 0)
        Me.tlpMapManager.Controls.Add(Me.pnlMapDetails, 1, 1)
        Me.tlpMapManager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMapManager.Location = New System.Drawing.Point(0, 0)
        Me.tlpMapManager.Name = "tlpMapManager"
        Me.tlpMapManager.RowCount = 3
        Me.tlpMapManager.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpMapManager.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMapManager.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.tlpMapManager.Size = New System.Drawing.Size(971, 690)
        Me.tlpMapManager.TabIndex = 0
        '
        'btnSaveList
        '
        Me.btnSaveList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSaveList.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveList.Location = New System.Drawing.Point(3, 647)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(267, 40)
        Me.btnSaveList.TabIndex = 5
        Me.btnSaveList.Text = "Save complete map list"
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'lblTaskTitle
        '
        Me.lblTaskTitle.AutoSize = True
        Me.lblTaskTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaskTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskTitle.Location = New System.Drawing.Point(2, 3)
        Me.lblTaskTitle.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.lblTaskTitle.Name = "lblTaskTitle"
        Me.lblTaskTitle.Size = New System.Drawing.Size(269, 21)
        Me.lblTaskTitle.TabIndex = 2
        Me.lblTaskTitle.Text = "Map List (click for details)"
        Me.lblTaskTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbMaps
        '
        Me.lbMaps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbMaps.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaps.FormattingEnabled = True
        Me.lbMaps.ItemHeight = 16
        Me.lbMaps.Location = New System.Drawing.Point(3, 30)
        Me.lbMaps.Name = "lbMaps"
        Me.lbMaps.Size = New System.Drawing.Size(267, 611)
        Me.lbMaps.TabIndex = 3
        '
        'lblTaskDetails
        '
        Me.lblTaskDetails.AutoSize = True
        Me.lblTaskDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaskDetails.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDetails.Location = New System.Drawing.Point(275, 3)
        Me.lblTaskDetails.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.lblTaskDetails.Name = "lblTaskDetails"
        Me.lblTaskDetails.Size = New System.Drawing.Size(694, 21)
        Me.lblTaskDetails.TabIndex = 4
        Me.lblTaskDetails.Text = "Selected Map Details"
        Me.lblTaskDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMapDetails
        '
        Me.pnlMapDetails.Controls.Add(Me.btnBrowse)
        Me.pnlMapDetails.Controls.Add(Me.Panel3)
        Me.pnlMapDetails.Controls.Add(Me.Label29)
        Me.pnlMapDetails.Controls.Add(Me.Label28)
        Me.pnlMapDetails.Controls.Add(Me.picPreview)
        Me.pnlMapDetails.Controls.Add(Me.pnlPictureProperties)
        Me.pnlMapDetails.Controls.Add(Me.Label5)
        Me.pnlMapDetails.Controls.Add(Me.Label4)
        Me.pnlMapDetails.Controls.Add(Me.tbRemoteFilename)
        Me.pnlMapDetails.Controls.Add(Me.Label3)
        Me.pnlMapDetails.Controls.Add(Me.Label2)
        Me.pnlMapDetails.Controls.Add(Me.tbFileName)
        Me.pnlMapDetails.Controls.Add(Me.tbProductName)
        Me.pnlMapDetails.Controls.Add(Me.Label1)
        Me.pnlMapDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMapDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMapDetails.Location = New System.Drawing.Point(276, 30)
        Me.pnlMapDetails.Name = "pnlMapDetails"
        Me.pnlMapDetails.Size = New System.Drawing.Size(692, 611)
        Me.pnlMapDetails.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.btnAddAsNewMap)
        Me.Panel3.Controls.Add(Me.btnClearFields)
        Me.Panel3.Controls.Add(Me.btnSaveMapData)
        Me.Panel3.Location = New System.Drawing.Point(6, 561)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(664, 45)
        Me.Panel3.TabIndex = 13
        '
        'btnAddAsNewMap
        '
        Me.btnAddAsNewMap.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAsNewMap.Location = New System.Drawing.Point(456, 3)
        Me.btnAddAsNewMap.Name = "btnAddAsNewMap"
        Me.btnAddAsNewMap.Size = New System.Drawing.Size(205, 38)
        Me.btnAddAsNewMap.TabIndex = 14
        Me.btnAddAsNewMap.Text = "add as new Map"
        Me.btnAddAsNewMap.UseVisualStyleBackColor = True
        '
        'btnClearFields
        '
        Me.btnClearFields.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFields.Location = New System.Drawing.Point(228, 3)
        Me.btnClearFields.Name = "btnClearFields"
        Me.btnClearFields.Size = New System.Drawing.Size(205, 38)
        Me.btnClearFields.TabIndex = 13
        Me.btnClearFields.Text = "clear fileds"
        Me.btnClearFields.UseVisualStyleBackColor = True
        '
        'btnSaveMapData
        '
        Me.btnSaveMapData.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveMapData.Location = New System.Drawing.Point(3, 3)
        Me.btnSaveMapData.Name = "btnSaveMapData"
        Me.btnSaveMapData.Size = New System.Drawing.Size(205, 38)
        Me.btnSaveMapData.TabIndex = 12
        Me.btnSaveMapData.Text = "save Map data"
        Me.btnSaveMapData.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(281, 126)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(389, 29)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Below here is the test map. Your map should appear here, and the country of Luxem" & _
            "bourg should be as exactly as possible inside the blue rectange." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(281, 110)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 16)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "Preview:"
        '
        'picPreview
        '
        Me.picPreview.BackColor = System.Drawing.Color.Silver
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Location = New System.Drawing.Point(277, 180)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(393, 375)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPreview.TabIndex = 9
        Me.picPreview.TabStop = False
        '
        'pnlPictureProperties
        '
        Me.pnlPictureProperties.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPictureProperties.Controls.Add(Me.btnPreview)
        Me.pnlPictureProperties.Controls.Add(Me.Panel2)
        Me.pnlPictureProperties.Controls.Add(Me.Panel1)
        Me.pnlPictureProperties.Controls.Add(Me.Label7)
        Me.pnlPictureProperties.Controls.Add(Me.tbPictureSize)
        Me.pnlPictureProperties.Controls.Add(Me.Label6)
        Me.pnlPictureProperties.Location = New System.Drawing.Point(6, 106)
        Me.pnlPictureProperties.Name = "pnlPictureProperties"
        Me.pnlPictureProperties.Size = New System.Drawing.Size(250, 449)
        Me.pnlPictureProperties.TabIndex = 8
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(109, 416)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(126, 25)
        Me.btnPreview.TabIndex = 34
        Me.btnPreview.Text = "preview map-->"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.tbLeftLongitude)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.tbTopLatitude)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.tbBottomLatitude)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.tbRightLongitude)
        Me.Panel2.Location = New System.Drawing.Point(7, 234)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(229, 176)
        Me.Panel2.TabIndex = 33
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(192, 139)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 19)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "°"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(192, 110)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 19)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "°"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(192, 81)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 19)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "°"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(192, 52)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 19)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "°"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(11, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(217, 28)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "What latitudes resp. longitudes correspond to the map borders. (in decimal degree" & _
            "s)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 3)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(116, 16)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Map coordinates"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(7, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 19)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Right longitude:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbLeftLongitude
        '
        Me.tbLeftLongitude.Location = New System.Drawing.Point(123, 107)
        Me.tbLeftLongitude.MaxLength = 7
        Me.tbLeftLongitude.Name = "tbLeftLongitude"
        Me.tbLeftLongitude.Size = New System.Drawing.Size(63, 23)
        Me.tbLeftLongitude.TabIndex = 25
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(7, 110)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 19)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "Left longitude:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTopLatitude
        '
        Me.tbTopLatitude.Location = New System.Drawing.Point(123, 49)
        Me.tbTopLatitude.MaxLength = 7
        Me.tbTopLatitude.Name = "tbTopLatitude"
        Me.tbTopLatitude.Size = New System.Drawing.Size(63, 23)
        Me.tbTopLatitude.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(7, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 19)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "Bottom latitude:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbBottomLatitude
        '
        Me.tbBottomLatitude.Location = New System.Drawing.Point(123, 78)
        Me.tbBottomLatitude.MaxLength = 7
        Me.tbBottomLatitude.Name = "tbBottomLatitude"
        Me.tbBottomLatitude.Size = New System.Drawing.Size(63, 23)
        Me.tbBottomLatitude.TabIndex = 24
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(7, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 19)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Top latitude:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbRightLongitude
        '
        Me.tbRightLongitude.Location = New System.Drawing.Point(123, 136)
        Me.tbRightLongitude.MaxLength = 7
        Me.tbRightLongitude.Name = "tbRightLongitude"
        Me.tbRightLongitude.Size = New System.Drawing.Size(63, 23)
        Me.tbRightLongitude.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.tbTopBorder)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.tbBottomBorder)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.tbLeftBorder)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.tbRightBorder)
        Me.Panel1.Location = New System.Drawing.Point(7, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(229, 176)
        Me.Panel1.TabIndex = 32
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(210, 34)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "The space (in pixels) between the actual picture and the map inside it"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 3)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Picture border"
        '
        'tbTopBorder
        '
        Me.tbTopBorder.Location = New System.Drawing.Point(114, 56)
        Me.tbTopBorder.MaxLength = 3
        Me.tbTopBorder.Name = "tbTopBorder"
        Me.tbTopBorder.Size = New System.Drawing.Size(41, 23)
        Me.tbTopBorder.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 16)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Top border:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(161, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "pixels"
        '
        'tbBottomBorder
        '
        Me.tbBottomBorder.Location = New System.Drawing.Point(114, 85)
        Me.tbBottomBorder.MaxLength = 3
        Me.tbBottomBorder.Name = "tbBottomBorder"
        Me.tbBottomBorder.Size = New System.Drawing.Size(41, 23)
        Me.tbBottomBorder.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 16)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Bottom border:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(161, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "pixels"
        '
        'tbLeftBorder
        '
        Me.tbLeftBorder.Location = New System.Drawing.Point(114, 114)
        Me.tbLeftBorder.MaxLength = 3
        Me.tbLeftBorder.Name = "tbLeftBorder"
        Me.tbLeftBorder.Size = New System.Drawing.Size(41, 23)
        Me.tbLeftBorder.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(30, 117)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 16)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Left border:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(161, 146)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 16)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "pixels"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(161, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 16)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "pixels"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(30, 146)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 16)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Right border:"
        '
        'tbRightBorder
        '
        Me.tbRightBorder.Location = New System.Drawing.Point(114, 143)
        Me.tbRightBorder.MaxLength = 3
        Me.tbRightBorder.Name = "tbRightBorder"
        Me.tbRightBorder.Size = New System.Drawing.Size(41, 23)
        Me.tbRightBorder.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(104, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Format: ""1200, 800""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'tbPictureSize
        '
        Me.tbPictureSize.Location = New System.Drawing.Point(105, 8)
        Me.tbPictureSize.Name = "tbPictureSize"
        Me.tbPictureSize.Size = New System.Drawing.Size(131, 23)
        Me.tbPictureSize.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Picture size:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(119, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(508, 17)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "The complete path to the file on the server. Leave blank if map is NOT updated."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(385, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 19)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "The local file without the root." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'tbRemoteFilename
        '
        Me.tbRemoteFilename.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRemoteFilename.Location = New System.Drawing.Point(122, 60)
        Me.tbRemoteFilename.Name = "tbRemoteFilename"
        Me.tbRemoteFilename.Size = New System.Drawing.Size(505, 23)
        Me.tbRemoteFilename.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Remote Filename:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Filename:"
        '
        'tbFileName
        '
        Me.tbFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFileName.Location = New System.Drawing.Point(103, 31)
        Me.tbFileName.Name = "tbFileName"
        Me.tbFileName.Size = New System.Drawing.Size(192, 23)
        Me.tbFileName.TabIndex = 2
        '
        'tbProductName
        '
        Me.tbProductName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbProductName.Location = New System.Drawing.Point(103, 3)
        Me.tbProductName.Name = "tbProductName"
        Me.tbProductName.Size = New System.Drawing.Size(192, 23)
        Me.tbProductName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product name:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(300, 34)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(79, 20)
        Me.btnBrowse.TabIndex = 14
        Me.btnBrowse.Text = "browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'frmMapManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(971, 690)
        Me.Controls.Add(Me.tlpMapManager)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMapManager"
        Me.Text = "Map Manager"
        Me.tlpMapManager.ResumeLayout(False)
        Me.tlpMapManager.PerformLayout()
        Me.pnlMapDetails.ResumeLayout(False)
        Me.pnlMapDetails.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPictureProperties.ResumeLayout(False)
        Me.pnlPictureProperties.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpMapManager As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTaskTitle As System.Windows.Forms.Label
    Friend WithEvents lbMaps As System.Windows.Forms.ListBox
    Friend WithEvents lblTaskDetails As System.Windows.Forms.Label
    Friend WithEvents btnSaveList As System.Windows.Forms.Button
    Friend WithEvents pnlMapDetails As System.Windows.Forms.Panel
    Friend WithEvents tbProductName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbRemoteFilename As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlPictureProperties As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbPictureSize As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbRightLongitude As System.Windows.Forms.TextBox
    Friend WithEvents tbLeftLongitude As System.Windows.Forms.TextBox
    Friend WithEvents tbBottomLatitude As System.Windows.Forms.TextBox
    Friend WithEvents tbTopLatitude As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbRightBorder As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbLeftBorder As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbBottomBorder As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbTopBorder As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnAddAsNewMap As System.Windows.Forms.Button
    Friend WithEvents btnClearFields As System.Windows.Forms.Button
    Friend WithEvents btnSaveMapData As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
End Class
