Partial Class SwedenMain

    Friend WithEvents Label1 As Label
    Friend WithEvents TxbChosamei As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxbDate As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxbNumber As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TxbPerson As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxbTenki As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxbSouchi As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TxbKaiten As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxbTokki As TextBox
    Friend WithEvents CustomDataGridView1 As CustomDataGridView
    Friend WithEvents Label9 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RBtnHeiban As RadioButton
    Friend WithEvents RBtnKokko As RadioButton
    Friend WithEvents ChkShiji As CheckBox
    Friend WithEvents ChkQu As CheckBox
    Friend WithEvents ChkNchi As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents BtnIns As Button
    Friend WithEvents BtnDel As Button

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents MsFile As ToolStripMenuItem
    Friend WithEvents MsNewdata As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents MsOpen As ToolStripMenuItem
    Friend WithEvents MsSaveAs As ToolStripMenuItem
    Friend WithEvents MsSave As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents MsQuit As ToolStripMenuItem
    Friend WithEvents MsPrint As ToolStripMenuItem
    Friend WithEvents MsDatasheet As ToolStripMenuItem
    Friend WithEvents MsPSetting As ToolStripMenuItem
    Friend WithEvents MsHelp As ToolStripMenuItem
    Friend WithEvents MsHowto As ToolStripMenuItem
    Friend WithEvents MsVersion As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TsbNewdata As ToolStripButton
    Friend WithEvents TsbOpen As ToolStripButton
    Friend WithEvents TsbSaveAs As ToolStripButton
    Friend WithEvents TsbSave As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TsbDatasheet As ToolStripButton
    Friend WithEvents TsbPSetting As ToolStripButton
    Friend WithEvents LblUser As Label

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
End Class
