<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Me.pnlPosition = New System.Windows.Forms.Panel()
        Me.radBoth = New System.Windows.Forms.RadioButton()
        Me.radPrevi = New System.Windows.Forms.RadioButton()
        Me.radBriefer = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OK = New System.Windows.Forms.Button()
        Me.btnLogout = New System.Windows.Forms.Button()
        Me.cbAgents = New System.Windows.Forms.ComboBox()
        Me.pnlPosition.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlPosition
        '
        Me.pnlPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlPosition.Controls.Add(Me.radBoth)
        Me.pnlPosition.Controls.Add(Me.radPrevi)
        Me.pnlPosition.Controls.Add(Me.radBriefer)
        Me.pnlPosition.Location = New System.Drawing.Point(16, 35)
        Me.pnlPosition.Name = "pnlPosition"
        Me.pnlPosition.Size = New System.Drawing.Size(306, 120)
        Me.pnlPosition.TabIndex = 0
        '
        'radBoth
        '
        Me.radBoth.AutoSize = True
        Me.radBoth.Checked = True
        Me.radBoth.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radBoth.Location = New System.Drawing.Point(102, 80)
        Me.radBoth.Name = "radBoth"
        Me.radBoth.Size = New System.Drawing.Size(66, 27)
        Me.radBoth.TabIndex = 2
        Me.radBoth.TabStop = True
        Me.radBoth.Text = "Both"
        Me.radBoth.UseVisualStyleBackColor = True
        '
        'radPrevi
        '
        Me.radPrevi.AutoSize = True
        Me.radPrevi.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPrevi.Location = New System.Drawing.Point(102, 47)
        Me.radPrevi.Name = "radPrevi"
        Me.radPrevi.Size = New System.Drawing.Size(68, 27)
        Me.radPrevi.TabIndex = 1
        Me.radPrevi.Text = "Prévi"
        Me.radPrevi.UseVisualStyleBackColor = True
        '
        'radBriefer
        '
        Me.radBriefer.AutoSize = True
        Me.radBriefer.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radBriefer.Location = New System.Drawing.Point(102, 14)
        Me.radBriefer.Name = "radBriefer"
        Me.radBriefer.Size = New System.Drawing.Size(83, 27)
        Me.radBriefer.TabIndex = 0
        Me.radBriefer.Text = "Briefer"
        Me.radBriefer.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(294, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Task Position Display:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Agent:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OK
        '
        Me.OK.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(16, 214)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(121, 40)
        Me.OK.TabIndex = 4
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'btnLogout
        '
        Me.btnLogout.Location = New System.Drawing.Point(249, 225)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(73, 29)
        Me.btnLogout.TabIndex = 5
        Me.btnLogout.Text = "log out"
        Me.btnLogout.UseVisualStyleBackColor = True
        '
        'cbAgents
        '
        Me.cbAgents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAgents.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAgents.FormattingEnabled = True
        Me.cbAgents.Location = New System.Drawing.Point(158, 170)
        Me.cbAgents.Name = "cbAgents"
        Me.cbAgents.Size = New System.Drawing.Size(77, 31)
        Me.cbAgents.TabIndex = 6
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 263)
        Me.Controls.Add(Me.cbAgents)
        Me.Controls.Add(Me.btnLogout)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlPosition)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmLogin"
        Me.Text = "frmLogin"
        Me.pnlPosition.ResumeLayout(False)
        Me.pnlPosition.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlPosition As System.Windows.Forms.Panel
    Friend WithEvents radBoth As System.Windows.Forms.RadioButton
    Friend WithEvents radPrevi As System.Windows.Forms.RadioButton
    Friend WithEvents radBriefer As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents btnLogout As System.Windows.Forms.Button
    Friend WithEvents cbAgents As System.Windows.Forms.ComboBox
End Class
