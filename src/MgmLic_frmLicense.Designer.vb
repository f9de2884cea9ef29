<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MgmLic_frmLicense
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblGrund As System.Windows.Forms.Label
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblGrund = New System.Windows.Forms.Label()
        Me.lblKey = New System.Windows.Forms.Label()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblGrund
        '
        Me.lblGrund.Location = New System.Drawing.Point(12, 9)
        Me.lblGrund.Name = "lblGrund"
        Me.lblGrund.Size = New System.Drawing.Size(360, 20)
        Me.lblGrund.Text = "Bitte geben Sie Ihren Lizenzschlüssel ein."
        '
        'lblKey
        '
        Me.lblKey.Location = New System.Drawing.Point(12, 40)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(100, 20)
        Me.lblKey.Text = "Lizenzschlüssel:"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(115, 37)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(257, 23)
        Me.txtKey.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(216, 72)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 27)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(297, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 27)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Abbrechen"
        '
        'MgmLic_frmLicense
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 111)
        Me.Controls.Add(Me.lblGrund)
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MgmLic_frmLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lizenz"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
