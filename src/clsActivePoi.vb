' Builds and keeps in step two rows of Windows Forms controls for one point of interest: a large
' row, poiPanel, inside parentObject, and a compact row, poiPanelMain, inside parentObjectMain.
' The full constructor first stores the parents, the clsPoi and both indices. It then calls
' initializeObjects, which creates every control, and createGraphicalObjects, which sizes, colors
' and wires them, adds both panels and calls updateTimers. Colors, logos and contact text follow
' the POI's provider code, with "C" and "M" each mapped to its own palette and images. The radius,
' time and number buttons change draw_radiusKm, draw_TimeMin and shown, and each click ends with
' draw_Object.Invalidate, so draw_Object has to be assigned before those buttons are used.
Option Explicit On
Option Strict On

Imports System.Windows.Forms.Control

Public Class clsActivePoi
#Region "Properties"
#Region "referencePoi"
	''' <summary>
	''' Each provider has two shades. The light one fills a panel background and the medium one
	''' backs the date and contact labels; getLightColor and getMediumColor expose the same choice
	''' to callers.
	''' </summary>
	Private draw_color_ElroTix_light As System.Drawing.Color = Color.FromArgb(192, 192, 255)
	Private draw_color_ElroTix_medium As System.Drawing.Color = Color.FromArgb(164, 164, 255)
	Private draw_color_GarriTec_light As System.Drawing.Color = Color.FromArgb(255, 192, 255)
	Private draw_color_GarriTec_medium As System.Drawing.Color = Color.FromArgb(255, 164, 255)

	''' <summary>
	''' draw_Object is the control repainted after every radius, time or number click. draw_radiusKm
	''' and draw_TimeMin change only through the button handlers, in steps, and are kept within
	''' fixed ranges.
	''' </summary>
	Public property draw_Object as Control
	Public property draw_mainColor as Color
	Public property draw_index as Integer
	Public property draw_position as Point
	Public property draw_radiusKm as Integer
	Public property draw_TimeMin as Integer

	''' <summary>
	''' The result is typed Object, so callers must cast it to Color. Any provider other than "C" or
	''' "M" gets white, and reading this before ref_Poi is set raises a NullReferenceException.
	''' </summary>
	Public ReadOnly Property getLightColor() As Object
		get
			if(ref_Poi.provider = "C") then
				return(draw_color_ElroTix_light)
			ElseIf(ref_Poi.provider = "M") Then
				Return (draw_color_GarriTec_light)
			Else
				Return (Color.White)
			End If
		End Get
	End Property
	''' <summary>
	''' Uses the same provider switch as getLightColor but returns the medium shade, the one
	''' createGraphicalObjects gives to the date and contact labels.
	''' </summary>
	Public ReadOnly Property getMediumColor() As Object
		get
			if(ref_Poi.provider = "C") then
				return(draw_color_ElroTix_medium)
			ElseIf(ref_Poi.provider = "M") Then
				Return (draw_color_GarriTec_medium)
			Else
				Return (Color.White)
			End If
		End Get
	End Property


#End Region

#Region "Props"
	''' <summary>
	''' Starts True, so the number buttons first show the index. handler_btnNumber_Click flips it
	''' and switches both buttons between the number and a red X.
	''' </summary>
	Private _shown As Boolean = True
	Public Property shown() As Boolean
		Get
			Return _shown
		End Get
		Set(value As Boolean)
			_shown = value
		End Set
	End Property


	Private _mainObject As Control
	Private _ref_Poi As clsPoi
	''' <summary>
	''' Passed together with ref_Poi to the contact-call form. index, by contrast, is the number
	''' printed on both number buttons and sent to modDisplay on hover.
	''' </summary>
	Private _ref_Poi_Index As Integer
	Private _parentObject As Control
	Private _parentObjectMain As Control
	Private _index As Integer

	Public ReadOnly Property mainObject() As Control
		Get
			Return (_mainObject)
		End Get
	End Property
	Public Property parentObject() As Control
		Get
			Return (_parentObject)
		End Get
		Set(value As Control)
			_parentObject = value
		End Set
	End Property
	Public Property parentObjectMain() As Control
		Get
			Return (_parentObjectMain)
		End Get
		Set(value As Control)
			_parentObjectMain = value
		End Set
	End Property
	Public Property ref_Poi() As clsPoi
    Get
			Return (_ref_Poi)
		End Get
		Set(value As clsPoi)
			_ref_Poi = value
		End Set
	End Property
	Public Property ref_Poi_Index() As Integer
    Get
			Return (_ref_Poi_Index)
		End Get
		Set(value As Integer)
			_ref_Poi_Index = value
		End Set
	End Property
	Public Property index() As Integer
    Get
			Return (_index)
		End Get
		Set(value As Integer)
			_index = value
		End Set
	End Property
	''' <summary>
	''' Gives the large panel's position in parentObject's control collection, which WinForms uses
	''' as its z-order slot. It only has meaning after createGraphicalObjects has added poiPanel to
	''' parentObject.
	''' </summary>
	Public ReadOnly Property childIndex() As Integer
    Get
			Return (parentObject.Controls.GetChildIndex(poiPanel))
		End Get
	End Property

#End Region

#End Region

#Region "Constructors"
  Public Sub New()
		MyBase.New()
	End Sub
	''' <summary>
	''' Everything createGraphicalObjects reads (the parents, ref_Poi and index) is assigned first.
	''' initializeObjects must run before createGraphicalObjects because it creates the controls
	''' that call configures; swapping either step would dereference unset fields.
	''' </summary>
	Public Sub New(ByRef newParentObject As Control,ByRef newParentObjectMain As Control, ByRef refrencePoi As clsPoi, newIndex As Integer, referencePoiIndex As Integer)
		Me.New()
		Me.parentObject = newParentObject
		Me.parentObjectMain = newParentObjectMain
		Me.ref_Poi = refrencePoi
		Me.index = newIndex
		Me.ref_Poi_Index = referencePoiIndex
		Me.initializeObjects()
		Me.createGraphicalObjects()
  End Sub
	''' <summary>
	''' Only allocates the controls; every size, position, color and handler is set in
	''' createGraphicalObjects.
	''' </summary>
	Private Sub initializeObjects()
		Me.poiPanel = New Panel()
		Me.poiPanelMain = New Panel()
		Me.lblDate = New Label()
		Me.lblDateMain = New Label()
		Me.lblTitle = New Label()
		Me.lblTitleMain = New Label()
		Me.imaLogo= New ImageList()
		Me.imaLogoMain = New ImageList()
		Me.picLogo = New PictureBox()
		Me.picLogoMain = New PictureBox()
		Me.btnNumber = New Button()
		Me.btnNumberMain = New Button()
		Me.lblComment = New Label()
		Me.lblContact = New Label()
		Me.lblContactMain = New Label()
		Me.btnContactCall = New Button()
		Me.btnContactCallMain = New Button()
    Me.lblLastContact = New Label()
    Me.lblLastContactMain = New Label()
    Me.btnRadius = New Button()
    Me.btnTime = New Button()
	End Sub
	''' <summary>
	''' Lays out both rows from left to right, placing most controls from the right edge of the one
	''' before. Changing one width therefore shifts everything after it.
	''' </summary>
	Private Sub createGraphicalObjects()
    'ImageListLogo
    with(Me.imaLogo)
			' Image index 0 is provider C and index 1 is provider M, fixed by the order of these
			' Add calls and relied on by the picture box selections. Image.FromFile throws if a
			' bitmap is missing from data\images\poi under the startup folder, which aborts
			' construction.
			.ImageSize = New Size(62,62)
			.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "data", "images", "poi", "ElroTix_62.bmp")))
			.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "data", "images", "poi", "GarriTec_62.bmp")))
		End With
		'ImageListLogoMain
	  with(Me.imaLogoMain)
			.ImageSize = New Size(32,32)
			.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "data", "images", "poi", "ElroTix_32.bmp")))
			.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "data", "images", "poi", "GarriTec_32.bmp")))
    End With
	  'ImageLogo
	  with(Me.picLogo)
			.Top = 0
			.Left = 0
			.Size = New Size(62, 62)
			' Providers other than C and M leave the picture box without an image.
			Select Case(Me.ref_Poi.provider)
				Case("C")
					.Image = Me.imaLogo.Images(0)
				Case("M")
					.Image = Me.imaLogo.Images(1)
				Case Else
      End Select
		End With
		'ImageLogoMain
	  with(Me.picLogoMain)
			.Top = 0
			.Left = 0
			.Size = New Size(32, 32)
			Select Case(Me.ref_Poi.provider)
				Case("C")
					.Image = Me.imaLogoMain.Images(0)
				Case("M")
					.Image = Me.imaLogoMain.Images(1)
				Case Else
      End Select
    End With
    'Button 'btnNumber'
    Me.btnNumber.Size = New Size(48, 48)
		Me.btnNumber.Top = 7
		Me.btnNumber.Left = 63
		Me.btnNumber.TextAlign = ContentAlignment.MiddleCenter
		Me.btnNumber.Font = New Font("Tahoma", 24.0F, FontStyle.Bold)
    Me.btnNumber.Text = CStr(Me.index)
		'Button 'btnNumberMain'
    Me.btnNumberMain.Size = New Size(30, 30)
    Me.btnNumberMain.Top = 1
		Me.btnNumberMain.Left = 33
		Me.btnNumberMain.TextAlign = ContentAlignment.MiddleCenter
		Me.btnNumberMain.Font = New Font("Tahoma", 12.0F, FontStyle.Bold)
    Me.btnNumberMain.Text = CStr(Me.index)
    Me.btnNumberMain.BackColor = SystemColors.Control

    ' Both number buttons share one click handler, so either button toggles the same shown flag.
    AddHandler Me.btnNumber.Click, AddressOf Me.handler_btnNumber_Click
    AddHandler Me.btnNumberMain.Click, AddressOf Me.handler_btnNumber_Click
    'label 'lblDate'
    Me.lblDate.Size = New Size(96, 62)
		Me.lblDate.Top = 0
		' Left is 63 + 48 + 2 = 113. lblTitle then starts at 113 + 96 + 2 = 211, the call button
		' at 211 + 430 = 641, and lblContact at 641 + 58 + 2 = 701.
		Me.lblDate.Left = Me.btnNumber.Left + Me.btnNumber.Width + 2
    Me.lblDate.TextAlign = ContentAlignment.MiddleCenter
		Me.lblDate.Font = New Font("Tahoma", 16.0F, FontStyle.Bold)
    ' This hours text is temporary; updateTimers, called at the end of this method, replaces it
    ' with the formatted remaining time.
    Me.lblDate.Text = "End:" & ControlChars.NewLine & Format((ref_Poi.getMinutesLeft()/60), "0") & " h."
    Select Case(Me.ref_Poi.provider)
      Case("C")
        Me.lblDate.BackColor = draw_color_ElroTix_medium
      Case("M")
        Me.lblDate.BackColor = draw_color_GarriTec_medium
      Case else
	  End Select
	  'label 'lblDateMain'
	  Me.lblDateMain.Size = New Size(64, 32)
	  Me.lblDateMain.Top = 0
	  ' Compact row positions: the date starts at 33 + 30 + 2 = 65, the title at 65 + 64 + 2 =
	  ' 131, the call button at 311, the last-contact label at 357, and the contact label at 357 +
	  ' 46 + 2 = 405.
	  Me.lblDateMain.Left = Me.btnNumberMain.Left + Me.btnNumberMain.Width + 2
	  Me.lblDateMain.TextAlign = ContentAlignment.MiddleCenter
	  Me.lblDateMain.Font = New Font("Tahoma", 10.0F, Fontstyle.Bold)
	  Me.lblDateMain.Text = "End:" & ControlChars.NewLine & Format((ref_Poi.getMinutesLeft() / 60), "0") & " h."
	  Select Case(Me.ref_Poi.provider)
		  Case("C")
			  Me.lblDateMain.BackColor = draw_color_ElroTix_medium
		  Case("M")
			  Me.lblDateMain.BackColor = draw_color_GarriTec_medium
		  Case Else
	   End Select

	  'label 'lblTitle'
	  Me.lblTitle.Size = New Size(430, 26)
	  Me.lblTitle.Font = New Font("Tahoma", 16.0F, FontStyle.Bold Or FontStyle.Underline)
      Me.lblTitle.Top = -2
      Me.lblTitle.Left = Me.lblDate.Left + Me.lblDate.Width + 2
      Me.lblTitle.Text = Me.ref_Poi.name
      'label 'lblTitleMain'
      Me.lblTitleMain.Size = New Size(180, 32)
      Me.lblTitleMain.Font = New Font("Tahoma", 12.0F)
      Me.lblTitleMain.Top = -2
      Me.lblTitleMain.Left = Me.lblDateMain.Left + Me.lblDateMain.Width + 2
      Me.lblTitleMain.Text = Me.ref_Poi.name
      Me.lblTitleMain.TextAlign = ContentAlignment.MiddleLeft
      'label 'lblComment'
      Me.lblComment.Size = New Size(Me.lblTitle.Size.Width, 42)
      Me.lblComment.Font = New Font("Tahoma", 12.0F)
      Me.lblComment.Top = 24
      Me.lblComment.Left = Me.lblTitle.Left
      Me.lblComment.Text = Me.ref_Poi.comment
      'button 'btnContactCall'
      Me.btnContactCall.Size = New Size(58, 38)
      Me.btnContactCall.Text = ""
      Me.btnContactCall.Top = 2
      Me.btnContactCall.Left = Me.lblTitle.Left + Me.lblTitle.Width
      Me.btnContactCall.Name = "btnContactCall"
      Me.btnContactCall.Image = My.Resources.call2
	  'button 'btnContactCallMain'
	  Me.btnContactCallMain.Size = New Size(46,32)
	  Me.btnContactCallMain.Text = ""
	  Me.btnContactCallMain.Top = 0
	  Me.btnContactCallMain.Left = Me.lblTitleMain.Left + Me.lblTitleMain.Width
	  Me.btnContactCallMain.Name = "btnContactCallMain"
	  Me.btnContactCallMain.Image = My.Resources.call2_s
	  'label 'lblLastContact'
	  Me.lblLastContact.Size = New Size(Me.btnContactCall.Width, 22)
      ' Temporary text; updateTimers overwrites both last-contact labels before the constructor
      ' returns.
      Me.lblLastContact.Text = "12 m"
      Me.lblLastContact.Top = 40
      Me.lblLastContact.Left = Me.btnContactCall.Left
      Me.lblLastContact.Name = "lblLastContact"
      Me.lblLastContact.Font = New Font("Tahoma", 10.0F)
      Me.lblLastContact.TextAlign = ContentAlignment.MiddleCenter
      'label 'lblLastContactMain'
      Me.lblLastContactMain.Size = New Size(me.btnContactCallMain.Width,32)
      Me.lblLastContactMain.Text = "12 m"
      Me.lblLastContactMain.Top = 0
      Me.lblLastContactMain.Left = Me.btnContactCallMain.Left + Me.btnContactCallMain.Width
      Me.lblLastContactMain.Name = "lblLastContact"
      Me.lblLastContactMain.Font = New Font("Tahoma", 10.0F)
      Me.lblLastContactMain.TextAlign = ContentAlignment.MiddleCenter

      ' Both call buttons open the same form for ref_Poi and ref_Poi_Index.
      AddHandler Me.btnContactCall.Click, AddressOf Me.handler_btnContactCall_Click
      AddHandler Me.btnContactCallMain.Click, AddressOf Me.handler_btnContactCall_Click
      'label 'lblContact'
      Me.lblContact.Size = New Size(300, 64)
      Me.lblContact.Font = New Font("Tahoma", 13.0F, FontStyle.Bold)
      ' Only providers C and M get text and a background here: C gets fixed text and M gets
      ' getContactString. Any other provider leaves lblContact empty with its color unset.
      Select Case(Me.ref_Poi.provider)
        Case("C")
          Me.lblContact.BackColor = Me.draw_color_ElroTix_medium
          Me.lblContact.Text = "Chef de salle (+0 112)"
        Case("M")
          Me.lblContact.BackColor = Me.draw_color_GarriTec_medium
          Me.lblContact.Text = Me.ref_Poi.getContactString()
      End Select
      Me.lblContact.Top = -2
      Me.lblContact.Left = Me.btnContactCall.Left + Me.btnContactCall.Width + 2
      'label 'lblContactMain'
      Me.lblContactMain.Size = New Size(200, 32)
      Me.lblContactMain.Font = New Font("Tahoma", 10.0F)
      Select Case(Me.ref_Poi.provider)
        Case("C")
          Me.lblContactMain.BackColor = Me.draw_color_ElroTix_medium
          Me.lblContactMain.Text = "Chef de salle (+0 112)"
        Case("M")
          Me.lblContactMain.BackColor = Me.draw_color_GarriTec_medium
          Me.lblContactMain.Text = Me.ref_Poi.getContactString()
      End Select
      Me.lblContactMain.Top = -2
      Me.lblContactMain.Left = Me.lblLastContactMain.Left + Me.lblLastContactMain.Width + 2
      'button 'btnRadius'
      Me.btnRadius.Size = New Size(80, 28)
      Me.btnRadius.Font = New Font("Tahoma", 10.0F)
      Me.btnRadius.BackColor = SystemColors.Control
      Me.btnRadius.Text = "0 km"
      ' The radius and time buttons sit at a fixed x of 1015 in the 1100-wide panel instead of
      ' following the chained layout. Both start at zero, matching the Integer default of
      ' draw_radiusKm and draw_TimeMin.
      Me.btnRadius.Left = 1015
      Me.btnRadius.Top = 5

      ' MouseUp is used because its MouseEventArgs report which mouse button was released. That
      ' lets the handler grow the value on a left click and shrink it on a right click.
      AddHandler Me.btnRadius.MouseUp, AddressOf Me.handler_btnRadius_MouseUp
      'button 'btnTime'
      Me.btnTime.Size = New Size(80, 28)
      Me.btnTime.Font = New Font("Tahoma", 10.0F)
      Me.btnTime.BackColor = SystemColors.Control
      Me.btnTime.Text = "0 min"
      Me.btnTime.Left = 1015
      Me.btnTime.Top = 32

      AddHandler Me.btnTime.MouseUp, AddressOf Me.handler_btnTime_MouseUp

      'panel 'poiPanel'
      With Me.poiPanel
        Select Case(Me.ref_Poi.provider)
          Case("C")
            .BackColor = draw_color_ElroTix_light
          Case("M")
            .BackColor = draw_color_GarriTec_light
        End Select
        ' The large row is fixed at 1100 by 64 pixels. The compact row is 32 high and 24 narrower
        ' than parentObjectMain at construction time, and is not resized afterwards.
        .BorderStyle = BorderStyle.FixedSingle
        .Size = New Size(1100, 64)
        .Parent = Me.parentObject

        .Controls.Add(Me.picLogo)
        .Controls.Add(Me.btnNumber)
        .Controls.Add(Me.lblDate)
        .Controls.Add(Me.lblTitle)
        .Controls.Add(Me.lblComment)
        .Controls.Add(lblContact)
        .Controls.Add(btnContactCall)
        .Controls.Add(lblLastContact)
        .Controls.Add(btnRadius)
        .Controls.Add(btnTime)
      End With
	  With Me.poiPanelMain
			Select Case(Me.ref_Poi.provider)
				Case("C")
					.BackColor = draw_color_ElroTix_light
				Case("M")
					.BackColor = draw_color_GarriTec_light
			End Select
			.Size = New Size(Me.parentObjectMain.Width - 24, 32)
			.Parent = Me.parentObjectMain
			.Controls.Add(Me.picLogoMain)
			.Controls.Add(Me.btnNumberMain)
			.Controls.Add(Me.lblDateMain)
			.Controls.Add(Me.lblTitleMain)
			.Controls.Add(Me.btnContactCallMain)
			.Controls.Add(Me.lblLastContactMain)
			.Controls.Add(Me.lblContactMain)
	    End With

	  ' Hover tracking covers the large panel and each control already added to it, so the POI
	  ' stays reported while the pointer is over a child. The loop must come after the
	  ' Controls.Add calls or those children would be missed; the compact row gets no hover
	  ' handlers.
	  AddHandler Me.poiPanel.MouseEnter, AddressOf Me.handler_MouseEnter_General
	  AddHandler Me.poiPanel.MouseLeave, AddressOf Me.handler_MouseLeave_General
	  for each childControl as control in me.poiPanel.Controls
		  AddHandler childControl.MouseEnter, AddressOf Me.handler_MouseEnter_General
		  AddHandler childControl.MouseLeave, AddressOf Me.handler_MouseLeave_General
	  Next childControl

      Me.parentObject.Controls.Add(Me.poiPanel)
      Me.parentObjectMain.Controls.Add(Me.poiPanelMain)
      ' Runs last because it writes into lblDate, lblDateMain and the last-contact labels
      ' configured above.
      Me.updateTimers()
    End Sub

	''' <summary>
	''' show and hide change only panel visibility; the shown flag toggled by the number buttons is
	''' separate.
	''' </summary>
	Public Sub show()
		Me.poiPanel.Visible = true
		Me.poiPanelMain.Visible = True
	End Sub
	Public Sub hide()
		Me.poiPanel.Visible = false
		Me.poiPanelMain.Visible = False
	End Sub

#End Region

#Region "Handlers"
  'Mouse 
  Private Sub handler_MouseEnter_General(sender As Object, e As System.EventArgs)
    ' Reports this POI's index as hovered; leaving any wired control reports -1 instead.
    Call modDisplay.changeMouseOverPoi(index)
  End Sub
  Private Sub handler_MouseLeave_General(sender As Object, e As System.EventArgs)
    Call modDisplay.changeMouseOverPoi(-1)
  End Sub
	'ButtonContactCall
  Private Sub handler_btnContactCall_Click(sender As Object, e As System.EventArgs)
    ' A new frmContactCall is built on every click.
    Dim contactCallForm As New frmContactCall(Me.ref_Poi, Me.ref_Poi_Index)
    contactCallForm.displayForm()
  End Sub

	''' <summary>
	''' A left click adds the configured step, a right click subtracts it, and other buttons change
	''' nothing; the result is clamped to 0..80 km. With a step of 10, a left click at 75 gives 85,
	''' which is clamped to 80.
	''' </summary>
	Private Sub handler_btnRadius_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
		Dim clickedButton As Button = DirectCast(sender, Button)

		If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
			Me.draw_radiusKm += modGeneral.settings.displayPoiRadiusStepKm
		End If
		If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
			Me.draw_radiusKm -= modGeneral.settings.displayPoiRadiusStepKm
		End If

		If (Me.draw_radiusKm > 80) Then
			Me.draw_radiusKm = 80
		End If
		If (Me.draw_radiusKm < 0) Then
			Me.draw_radiusKm = 0
		End If

		' The label and the repaint are refreshed even when the click left the value unchanged.
		clickedButton.Text = Me.draw_radiusKm & " km"

		Me.draw_Object.Invalidate()
	End Sub
	''' <summary>
	''' Same scheme as the radius button, with a fixed 30-minute step and a 0..360 range. Twelve
	''' left clicks from zero reach the cap.
	''' </summary>
	Private Sub handler_btnTime_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
		Dim clickedButton As Button = DirectCast(sender, Button)

	  If(e.Button =System.Windows.Forms.MouseButtons.Left)then
				Me.draw_TimeMin += 30
		End If
	  If(e.Button = System.Windows.Forms.MouseButtons.Right) then
				Me.draw_TimeMin -= 30
		End If

	  If(Me.draw_TimeMin > 360) then
				Me.draw_TimeMin = 360
		End If
	  If(Me.draw_TimeMin < 0) then
				Me.draw_TimeMin = 0
		End If

		clickedButton.Text = Me.draw_TimeMin & " min"

	  Me.draw_Object.Invalidate()
	End Sub
	'ButtonNumber
  Private Sub handler_btnNumber_Click(sender As Object, e As System.EventArgs)
    ' Both rows are updated together so the large and compact number buttons always show the same
    ' state.
    Me.shown = Not(Me.shown)
    if(Me.shown = true)then
      Me.btnNumber.ForeColor = Color.Black
      Me.btnNumber.Text = CStr(Me.index)
      Me.btnNumberMain.ForeColor = Color.Black
      Me.btnNumberMain.Text = CStr(Me.index)
    Else
      Me.btnNumber.ForeColor = Color.Red
      Me.btnNumber.Text = "X"
      Me.btnNumberMain.ForeColor = Color.Red
      Me.btnNumberMain.Text = "X"
    End If
    Me.draw_Object.Invalidate()
  End Sub

#End Region

#Region "Functions"

	''' <summary>
	''' Formats the POI's remaining minutes and the age of its newest contact event into the date
	''' and last-contact labels of both rows. It runs at construction and has no access modifier, so
	''' it is Public and callable from outside.
	''' </summary>
	Sub updateTimers()
		'find last contact
		Dim time_min As Integer = Me.ref_Poi.getMinutesLeft()
		Dim time_str As String = ""

		' Integer division picks the unit. For example, 90 gives "90 m", 150 gives 150 \ 60 = "2
		' h", 3000 gives 3000 \ 1440 = "2 d", and any negative value gives "over".
		If(time_min < 0) then
			time_str="over"
			ElseIf(time_min <120) then
			time_str = Format(time_min, "0") & " m"
		ElseIf (time_min <2880) then
			time_str = Format(time_min \ 60 ,"0") & " h"
		Else
			time_str = Format(time_min \ 1440 ,"0") & " d"
		End If
		Me.lblDate.Text = "End:" & ControlChars.NewLine & time_str
	  Me.lblDateMain.Text = "End:" & ControlChars.NewLine & time_str

		' Scans every event of every contact for the latest contactDate, with the start of 2000 as
		' the floor. Only later events count, and no_contact stays True when there are none.
		dim no_contact as boolean = True
		Dim max_date as DateTime = new DateTime(2000, 1, 1, 0, 0, 0)

		For i As Integer = 0 To Me.ref_Poi.contacts.Count - 1
		For j As Integer = 0	To Me.ref_Poi.contacts(i).contactEvent.Count - 1
				If (me.ref_poi.contacts(i).contactEvent(j).contactDate > max_date) Then
					no_contact = false
										max_date = Me.ref_poi.contacts(i).contactEvent(j).contactDate
		End If
	  Next j
		Next i

		If (no_contact) Then
			Me.lblLastContact.Text = "---"
		Else
			' The minutes between max_date and modFunctions.getTime choose the format.
			Dim last_contact As Integer = CInt(DateDiff(Microsoft.VisualBasic.DateInterval.Minute, max_date, modFunctions.getTime()))

			' For example, 45 gives "45 m" and 90 gives "1h 30m". 1500 gives 1500 \ 1440 = 1 day
			' and (1500 mod 1440) \ 60 = 1 hour, shown as "1d 1h", and 20000 gives "13d".
			If (last_contact <=60) Then
				Me.lblLastContact.Text = last_contact & " m"
			ElseIf (last_contact <= 1440) then
				Me.lblLastContact.Text = (last_contact \ 60) & "h " & last_contact mod 60 & "m"
			ElseIf (last_contact <= 14400) Then
				Me.lblLastContact.Text = (last_contact \ 1440) & "d " & ((last_contact mod 1440) \ 60) & "h"
			Else
				Me.lblLastContact.Text = (last_contact \ 1440) & "d"
			End If
		End If
		' The compact label copies the large one so both rows agree.
		Me.lblLastContactMain.Text = Me.lblLastContact.Text
	End Sub

#End Region

#Region "Objects"
	''' <summary>
	''' Controls for the large row, each with a Main counterpart for the compact row. All are
	''' created in initializeObjects and placed into the two panels by createGraphicalObjects.
	''' </summary>
	Private imaLogo As ImageList
	Private imaLogoMain as ImageList
  Dim picLogo As PictureBox
  Dim picLogoMain as PictureBox
  Dim btnNumber As Button
  Dim btnNumberMain As Button
	Dim lblDate As Label
	Dim lblDateMain as Label
	Dim lblTitle As Label
	Dim lblTitleMain As Label
	Dim lblComment As Label

  Dim poiPanel As Panel
   Dim lblContact As Label
  Dim lblContactMain as Label
  Dim btnContactCall As Button
  Dim btnContactCallMain as Button
  Dim lblLastContact As Label
  Dim lblLastContactMain as Label
  Dim btnRadius As Button
	Dim btnTime As Button
  Dim poiPanelMain as Panel
#End Region
End Class
