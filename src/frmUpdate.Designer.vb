<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSuche As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblSuche = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblSuche
        '
        Me.lblSuche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSuche.Name = "lblSuche"
        Me.lblSuche.Text = "Suche nach Updates ..."
        Me.lblSuche.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUpdate
        '
        Me.ClientSize = New System.Drawing.Size(260, 60)
        Me.Controls.Add(Me.lblSuche)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update"
        Me.ResumeLayout(False)
    End Sub
End Class
