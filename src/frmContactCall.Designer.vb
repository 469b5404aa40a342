<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactCall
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnConfirmCall = New System.Windows.Forms.Button()
        Me.tbContactCallDescription = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbContactCall = New System.Windows.Forms.ListBox()
        Me.timRefreshDisplay = New System.Windows.Forms.Timer(Me.components)
        Me.rtbContactHistory = New System.Windows.Forms.RichTextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(577, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "You just called one of the contacts. Please indicate who you called."
        '
        'btnConfirmCall
        '
        Me.btnConfirmCall.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmCall.Location = New System.Drawing.Point(16, 364)
        Me.btnConfirmCall.Name = "btnConfirmCall"
        Me.btnConfirmCall.Size = New System.Drawing.Size(569, 34)
        Me.btnConfirmCall.TabIndex = 2
        Me.btnConfirmCall.Text = "Confirm call"
        Me.btnConfirmCall.UseVisualStyleBackColor = True
        '
        'tbContactCallDescription
        '
        Me.tbContactCallDescription.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbContactCallDescription.Location = New System.Drawing.Point(12, 266)
        Me.tbContactCallDescription.Multiline = True
        Me.tbContactCallDescription.Name = "tbContactCallDescription"
        Me.tbContactCallDescription.Size = New System.Drawing.Size(573, 70)
        Me.tbContactCallDescription.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Further Info (optional):"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.rtbContactHistory)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(16, 404)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(573, 218)
        Me.Panel1.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(261, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Contact history for that event:"
        '
        'lbContactCall
        '
        Me.lbContactCall.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbContactCall.FormattingEnabled = True
        Me.lbContactCall.ItemHeight = 23
        Me.lbContactCall.Location = New System.Drawing.Point(12, 40)
        Me.lbContactCall.Name = "lbContactCall"
        Me.lbContactCall.Size = New System.Drawing.Size(573, 188)
        Me.lbContactCall.TabIndex = 6
        '
        'timRefreshDisplay
        '
        Me.timRefreshDisplay.Enabled = True
        Me.timRefreshDisplay.Interval = 60000
        '
        'rtbContactHistory
        '
        Me.rtbContactHistory.Location = New System.Drawing.Point(7, 32)
        Me.rtbContactHistory.Name = "rtbContactHistory"
        Me.rtbContactHistory.ReadOnly = True
        Me.rtbContactHistory.Size = New System.Drawing.Size(554, 173)
        Me.rtbContactHistory.TabIndex = 2
        Me.rtbContactHistory.Text = ""
        '
        'frmContactCall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 636)
        Me.Controls.Add(Me.lbContactCall)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbContactCallDescription)
        Me.Controls.Add(Me.btnConfirmCall)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmContactCall"
        Me.Text = "frmContactCall"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnConfirmCall As System.Windows.Forms.Button
    Friend WithEvents tbContactCallDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbContactCall As System.Windows.Forms.ListBox
    Friend WithEvents timRefreshDisplay As System.Windows.Forms.Timer
    Friend WithEvents rtbContactHistory As System.Windows.Forms.RichTextBox
End Class
