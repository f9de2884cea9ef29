Partial Class Form1
    Inherits MetroSuite.MetroForm

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Page1 As System.Windows.Forms.TabPage
    Friend WithEvents Page2 As System.Windows.Forms.TabPage
    Friend WithEvents TimerDatenabruf As System.Windows.Forms.Timer
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LizenzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAbruf1 As System.Windows.Forms.Label
    Friend WithEvents UpdateController1 As updateSystemDotNet.updateController
    Friend WithEvents tim_lic As System.Windows.Forms.Timer
    Friend WithEvents lblTestlizenz As System.Windows.Forms.Label
    Friend WithEvents Page3 As System.Windows.Forms.TabPage
    Friend WithEvents ChartVerlauf As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents comAuswahl As System.Windows.Forms.ComboBox
    Friend WithEvents btnAktual As System.Windows.Forms.Button
    Friend WithEvents comZeit As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDrucken As System.Windows.Forms.Button
    Friend WithEvents lblAbruf2 As System.Windows.Forms.Label
    Friend WithEvents MetroControlBox1 As MetroSuite.MetroControlBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LizenzToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Battery10 As Batterie.Battery
    Friend WithEvents Battery9 As Batterie.Battery
    Friend WithEvents Battery8 As Batterie.Battery
    Friend WithEvents Battery7 As Batterie.Battery
    Friend WithEvents Battery6 As Batterie.Battery
    Friend WithEvents Battery5 As Batterie.Battery
    Friend WithEvents Battery4 As Batterie.Battery
    Friend WithEvents Battery3 As Batterie.Battery
    Friend WithEvents Battery2 As Batterie.Battery
    Friend WithEvents Battery1 As Batterie.Battery
    Friend WithEvents Battery20 As Batterie.Battery
    Friend WithEvents Battery19 As Batterie.Battery
    Friend WithEvents Battery18 As Batterie.Battery
    Friend WithEvents Battery17 As Batterie.Battery
    Friend WithEvents Battery16 As Batterie.Battery
    Friend WithEvents Battery15 As Batterie.Battery
    Friend WithEvents Battery14 As Batterie.Battery
    Friend WithEvents Battery13 As Batterie.Battery
    Friend WithEvents Battery12 As Batterie.Battery
    Friend WithEvents Battery11 As Batterie.Battery
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    Public Structure Struct_INTERNET_PROXY_INFO
        Public dwAccessType As Integer
        Public proxy As IntPtr
        Public proxyBypass As IntPtr
    End Structure
End Class
