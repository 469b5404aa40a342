<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.notIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.btnToTray = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.timTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblDateTime = New System.Windows.Forms.Label
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel
        Me.pnlMiddle = New System.Windows.Forms.Panel
        Me.tlpTaskPOI = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.flpTasksMain = New System.Windows.Forms.FlowLayoutPanel
        Me.flpPoiMain = New System.Windows.Forms.FlowLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.flpSpecialMain = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.pbProgress = New System.Windows.Forms.ProgressBar
        Me.lblProgressDescription = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.tlpButtons = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnMinimize = New System.Windows.Forms.Button
        Me.imaButton = New System.Windows.Forms.ImageList(Me.components)
        Me.ttCursor = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.POIManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMainSurfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmtbScreenNumber = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmiLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.IMETWFMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlpMain.SuspendLayout()
        Me.pnlMiddle.SuspendLayout()
        Me.tlpTaskPOI.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpButtons.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'notIcon
        '
        Me.notIcon.Text = "NotifyIcon1"
        Me.notIcon.Visible = True
        '
        'btnToTray
        '
        Me.btnToTray.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnToTray.Location = New System.Drawing.Point(73, 4)
        Me.btnToTray.Margin = New System.Windows.Forms.Padding(2)
        Me.btnToTray.Name = "btnToTray"
        Me.btnToTray.Size = New System.Drawing.Size(69, 24)
        Me.btnToTray.TabIndex = 0
        Me.btnToTray.Text = "to tray"
        Me.btnToTray.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(146, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(69, 24)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'timTimer
        '
        Me.timTimer.Interval = 1000
        '
        'lblDateTime
        '
        Me.lblDateTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateTime.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateTime.Location = New System.Drawing.Point(2, 32)
        Me.lblDateTime.Margin = New System.Windows.Forms.Padding(2)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(213, 27)
        Me.lblDateTime.TabIndex = 3
        Me.lblDateTime.Text = "01.01.1900 00:00:00"
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.pnlMiddle, 0, 0)
        Me.tlpMain.Controls.Add(Me.pnlBottom, 0, 1)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 27)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 2
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tlpMain.Size = New System.Drawing.Size(636, 567)
        Me.tlpMain.TabIndex = 4
        '
        'pnlMiddle
        '
        Me.pnlMiddle.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMiddle.Controls.Add(Me.tlpTaskPOI)
        Me.pnlMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMiddle.Location = New System.Drawing.Point(0, 0)
        Me.pnlMiddle.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMiddle.Name = "pnlMiddle"
        Me.pnlMiddle.Size = New System.Drawing.Size(636, 511)
        Me.pnlMiddle.TabIndex = 4
        '
        'tlpTaskPOI
        '
        Me.tlpTaskPOI.ColumnCount = 1
        Me.tlpTaskPOI.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTaskPOI.Controls.Add(Me.Label1, 0, 0)
        Me.tlpTaskPOI.Controls.Add(Me.Label2, 0, 4)
        Me.tlpTaskPOI.Controls.Add(Me.flpTasksMain, 0, 1)
        Me.tlpTaskPOI.Controls.Add(Me.flpPoiMain, 0, 5)
        Me.tlpTaskPOI.Controls.Add(Me.Label3, 0, 2)
        Me.tlpTaskPOI.Controls.Add(Me.flpSpecialMain, 0, 3)
        Me.tlpTaskPOI.Location = New System.Drawing.Point(3, 3)
        Me.tlpTaskPOI.Name = "tlpTaskPOI"
        Me.tlpTaskPOI.RowCount = 6
        Me.tlpTaskPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpTaskPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 138.0!))
        Me.tlpTaskPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpTaskPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.tlpTaskPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpTaskPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 177.0!))
        Me.tlpTaskPOI.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTaskPOI.Size = New System.Drawing.Size(631, 505)
        Me.tlpTaskPOI.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(625, 22)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Active tasks:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 253)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(625, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Points of Interest:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flpTasksMain
        '
        Me.flpTasksMain.AutoScroll = True
        Me.flpTasksMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.flpTasksMain.Location = New System.Drawing.Point(3, 31)
        Me.flpTasksMain.Name = "flpTasksMain"
        Me.flpTasksMain.Size = New System.Drawing.Size(625, 132)
        Me.flpTasksMain.TabIndex = 1
        '
        'flpPoiMain
        '
        Me.flpPoiMain.AutoScroll = True
        Me.flpPoiMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.flpPoiMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpPoiMain.Location = New System.Drawing.Point(3, 280)
        Me.flpPoiMain.Name = "flpPoiMain"
        Me.flpPoiMain.Size = New System.Drawing.Size(625, 222)
        Me.flpPoiMain.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 169)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Special Tasks:"
        '
        'flpSpecialMain
        '
        Me.flpSpecialMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.flpSpecialMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpSpecialMain.Location = New System.Drawing.Point(3, 195)
        Me.flpSpecialMain.Name = "flpSpecialMain"
        Me.flpSpecialMain.Size = New System.Drawing.Size(625, 52)
        Me.flpSpecialMain.TabIndex = 6
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.Control
        Me.pnlBottom.Controls.Add(Me.pbProgress)
        Me.pnlBottom.Controls.Add(Me.lblProgressDescription)
        Me.pnlBottom.Controls.Add(Me.picLogo)
        Me.pnlBottom.Controls.Add(Me.tlpButtons)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottom.Location = New System.Drawing.Point(0, 511)
        Me.pnlBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(636, 56)
        Me.pnlBottom.TabIndex = 5
        '
        'pbProgress
        '
        Me.pbProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbProgress.Location = New System.Drawing.Point(12, 26)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(203, 18)
        Me.pbProgress.TabIndex = 5
        Me.pbProgress.Visible = False
        '
        'lblProgressDescription
        '
        Me.lblProgressDescription.AutoSize = True
        Me.lblProgressDescription.Location = New System.Drawing.Point(11, 8)
        Me.lblProgressDescription.Name = "lblProgressDescription"
        Me.lblProgressDescription.Size = New System.Drawing.Size(129, 16)
        Me.lblProgressDescription.TabIndex = 4
        Me.lblProgressDescription.Text = "Progress description:"
        Me.lblProgressDescription.Visible = False
        '
        'picLogo
        '
        Me.picLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(450, 0)
        Me.picLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(186, 62)
        Me.picLogo.TabIndex = 2
        Me.picLogo.TabStop = False
        '
        'tlpButtons
        '
        Me.tlpButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpButtons.ColumnCount = 1
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpButtons.Controls.Add(Me.lblDateTime, 0, 1)
        Me.tlpButtons.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.tlpButtons.Location = New System.Drawing.Point(233, 1)
        Me.tlpButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpButtons.Name = "tlpButtons"
        Me.tlpButtons.RowCount = 2
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpButtons.Size = New System.Drawing.Size(217, 61)
        Me.tlpButtons.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnExit, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnMinimize, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnToTray, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(217, 30)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'btnMinimize
        '
        Me.btnMinimize.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnMinimize.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnMinimize.Location = New System.Drawing.Point(2, 4)
        Me.btnMinimize.Margin = New System.Windows.Forms.Padding(2)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(67, 24)
        Me.btnMinimize.TabIndex = 4
        Me.btnMinimize.Text = "Minimize"
        Me.btnMinimize.UseVisualStyleBackColor = True
        '
        'imaButton
        '
        Me.imaButton.ImageStream = CType(resources.GetObject("imaButton.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imaButton.TransparentColor = System.Drawing.Color.Transparent
        Me.imaButton.Images.SetKeyName(0, "button_poi.bmp")
        Me.imaButton.Images.SetKeyName(1, "tasks.bmp")
        Me.imaButton.Images.SetKeyName(2, "maps.bmp")
        Me.imaButton.Images.SetKeyName(3, "settings.bmp")
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem, Me.ShowMainSurfaceToolStripMenuItem, Me.tsmtbScreenNumber, Me.tsmiLogin, Me.IMETWFMToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(636, 27)
        Me.mnuMain.TabIndex = 5
        Me.mnuMain.Text = "MenuStrip1"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MapManagerToolStripMenuItem, Me.TaskManagerToolStripMenuItem, Me.POIManagerToolStripMenuItem, Me.ToolStripMenuItem1, Me.SettingsToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 23)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'MapManagerToolStripMenuItem
        '
        Me.MapManagerToolStripMenuItem.Name = "MapManagerToolStripMenuItem"
        Me.MapManagerToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.MapManagerToolStripMenuItem.Text = "Map Manager"
        '
        'TaskManagerToolStripMenuItem
        '
        Me.TaskManagerToolStripMenuItem.Name = "TaskManagerToolStripMenuItem"
        Me.TaskManagerToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.TaskManagerToolStripMenuItem.Text = "Task Manager"
        '
        'POIManagerToolStripMenuItem
        '
        Me.POIManagerToolStripMenuItem.Name = "POIManagerToolStripMenuItem"
        Me.POIManagerToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.POIManagerToolStripMenuItem.Text = "POI Manager"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(145, 6)
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(145, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ShowMainSurfaceToolStripMenuItem
        '
        Me.ShowMainSurfaceToolStripMenuItem.Name = "ShowMainSurfaceToolStripMenuItem"
        Me.ShowMainSurfaceToolStripMenuItem.Size = New System.Drawing.Size(180, 23)
        Me.ShowMainSurfaceToolStripMenuItem.Text = "Show Main Surface on screen: "
        '
        'tsmtbScreenNumber
        '
        Me.tsmtbScreenNumber.Name = "tsmtbScreenNumber"
        Me.tsmtbScreenNumber.Size = New System.Drawing.Size(23, 23)
        Me.tsmtbScreenNumber.Text = "2"
        Me.tsmtbScreenNumber.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tsmiLogin
        '
        Me.tsmiLogin.Name = "tsmiLogin"
        Me.tsmiLogin.Size = New System.Drawing.Size(49, 23)
        Me.tsmiLogin.Text = "Login"
        '
        'IMETWFMToolStripMenuItem
        '
        Me.IMETWFMToolStripMenuItem.Name = "IMETWFMToolStripMenuItem"
        Me.IMETWFMToolStripMenuItem.Size = New System.Drawing.Size(83, 23)
        Me.IMETWFMToolStripMenuItem.Text = "EVNOVEL-WFM"
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(636, 594)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MainMenuStrip = Me.mnuMain
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(575, 100)
        Me.Name = "frmMain"
        Me.Text = "Form1"
        Me.tlpMain.ResumeLayout(False)
        Me.pnlMiddle.ResumeLayout(False)
        Me.tlpTaskPOI.ResumeLayout(False)
        Me.tlpTaskPOI.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpButtons.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents notIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents btnToTray As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents timTimer As System.Windows.Forms.Timer
    Friend WithEvents lblDateTime As System.Windows.Forms.Label
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlMiddle As System.Windows.Forms.Panel
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents ttCursor As System.Windows.Forms.ToolTip
    Friend WithEvents tlpButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgressDescription As System.Windows.Forms.Label
    Friend WithEvents imaButton As System.Windows.Forms.ImageList
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents POIManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowMainSurfaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmtbScreenNumber As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents flpTasksMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tsmiLogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tlpTaskPOI As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flpPoiMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents flpSpecialMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents IMETWFMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
