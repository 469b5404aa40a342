<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.pnlDisplay = New System.Windows.Forms.Panel()
        Me.tbtaskDoneRemainingSeconds = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbtaskLateDisplayMinutes = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tbdisplayPoiRadiusStepKm = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbnSaveSettings = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlIO = New System.Windows.Forms.Panel()
        Me.lblFolderNotFound = New System.Windows.Forms.Label()
        Me.tbLucaMapFolder = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlDisplay.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlIO.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDisplay
        '
        Me.pnlDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlDisplay.Controls.Add(Me.tbtaskDoneRemainingSeconds)
        Me.pnlDisplay.Controls.Add(Me.Label3)
        Me.pnlDisplay.Controls.Add(Me.tbtaskLateDisplayMinutes)
        Me.pnlDisplay.Controls.Add(Me.Label2)
        Me.pnlDisplay.Controls.Add(Me.Label1)
        Me.pnlDisplay.Location = New System.Drawing.Point(12, 12)
        Me.pnlDisplay.Name = "pnlDisplay"
        Me.pnlDisplay.Size = New System.Drawing.Size(464, 85)
        Me.pnlDisplay.TabIndex = 0
        '
        'tbtaskDoneRemainingSeconds
        '
        Me.tbtaskDoneRemainingSeconds.Location = New System.Drawing.Point(402, 48)
        Me.tbtaskDoneRemainingSeconds.MaxLength = 3
        Me.tbtaskDoneRemainingSeconds.Name = "tbtaskDoneRemainingSeconds"
        Me.tbtaskDoneRemainingSeconds.Size = New System.Drawing.Size(50, 23)
        Me.tbtaskDoneRemainingSeconds.TabIndex = 4
        Me.tbtaskDoneRemainingSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(380, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Terminated tasks disapper time (in seconds):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbtaskLateDisplayMinutes
        '
        Me.tbtaskLateDisplayMinutes.Location = New System.Drawing.Point(402, 19)
        Me.tbtaskLateDisplayMinutes.MaxLength = 3
        Me.tbtaskLateDisplayMinutes.Name = "tbtaskLateDisplayMinutes"
        Me.tbtaskLateDisplayMinutes.Size = New System.Drawing.Size(50, 23)
        Me.tbtaskLateDisplayMinutes.TabIndex = 2
        Me.tbtaskLateDisplayMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(380, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "When loading, do not show task that are older than (in minutes):"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Checklist Settings"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Display Settings"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.tbdisplayPoiRadiusStepKm)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(12, 103)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 56)
        Me.Panel1.TabIndex = 1
        '
        'tbdisplayPoiRadiusStepKm
        '
        Me.tbdisplayPoiRadiusStepKm.Location = New System.Drawing.Point(402, 19)
        Me.tbdisplayPoiRadiusStepKm.MaxLength = 3
        Me.tbdisplayPoiRadiusStepKm.Name = "tbdisplayPoiRadiusStepKm"
        Me.tbdisplayPoiRadiusStepKm.Size = New System.Drawing.Size(50, 23)
        Me.tbdisplayPoiRadiusStepKm.TabIndex = 2
        Me.tbdisplayPoiRadiusStepKm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(380, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Points of Interest circle step distance (in km):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbnSaveSettings
        '
        Me.tbnSaveSettings.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbnSaveSettings.Location = New System.Drawing.Point(12, 269)
        Me.tbnSaveSettings.Name = "tbnSaveSettings"
        Me.tbnSaveSettings.Size = New System.Drawing.Size(464, 39)
        Me.tbnSaveSettings.TabIndex = 2
        Me.tbnSaveSettings.Text = "Save Settings"
        Me.tbnSaveSettings.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Input"
        '
        'pnlIO
        '
        Me.pnlIO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlIO.Controls.Add(Me.lblFolderNotFound)
        Me.pnlIO.Controls.Add(Me.tbLucaMapFolder)
        Me.pnlIO.Controls.Add(Me.Label7)
        Me.pnlIO.Controls.Add(Me.Label5)
        Me.pnlIO.Location = New System.Drawing.Point(12, 165)
        Me.pnlIO.Name = "pnlIO"
        Me.pnlIO.Size = New System.Drawing.Size(464, 98)
        Me.pnlIO.TabIndex = 3
        '
        'lblFolderNotFound
        '
        Me.lblFolderNotFound.AutoSize = True
        Me.lblFolderNotFound.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderNotFound.ForeColor = System.Drawing.Color.Red
        Me.lblFolderNotFound.Location = New System.Drawing.Point(8, 71)
        Me.lblFolderNotFound.Name = "lblFolderNotFound"
        Me.lblFolderNotFound.Size = New System.Drawing.Size(415, 16)
        Me.lblFolderNotFound.TabIndex = 3
        Me.lblFolderNotFound.Text = "This folder does not exist. Program may not function correctly."
        Me.lblFolderNotFound.Visible = False
        '
        'tbLucaMapFolder
        '
        Me.tbLucaMapFolder.Location = New System.Drawing.Point(6, 45)
        Me.tbLucaMapFolder.MaxLength = 65536
        Me.tbLucaMapFolder.Name = "tbLucaMapFolder"
        Me.tbLucaMapFolder.Size = New System.Drawing.Size(446, 23)
        Me.tbLucaMapFolder.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 18)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Local map input folder:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 320)
        Me.Controls.Add(Me.pnlIO)
        Me.Controls.Add(Me.tbnSaveSettings)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlDisplay)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmSettings"
        Me.Text = "Settings"
        Me.pnlDisplay.ResumeLayout(False)
        Me.pnlDisplay.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlIO.ResumeLayout(False)
        Me.pnlIO.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlDisplay As System.Windows.Forms.Panel
    Friend WithEvents tbtaskLateDisplayMinutes As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbtaskDoneRemainingSeconds As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tbdisplayPoiRadiusStepKm As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbnSaveSettings As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlIO As System.Windows.Forms.Panel
    Friend WithEvents tbLucaMapFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblFolderNotFound As System.Windows.Forms.Label
End Class
