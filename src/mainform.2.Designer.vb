Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnLoadFile As System.Windows.Forms.Button
    Friend WithEvents btnSaveFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnFontChange As System.Windows.Forms.Button
    Friend WithEvents chkExec6point As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInsertSyllableSeparator As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsShowSelectedText2Braille As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rdbLao As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBraille As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLaoMono As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrintByBraillePrinter As System.Windows.Forms.Button
    Friend WithEvents chkHideSyllableSeparator As System.Windows.Forms.CheckBox
    Friend WithEvents cmsReplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintByGeneralPrinter As System.Windows.Forms.Button
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents cmsShowSeparatorOnLineNumber As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripForChars As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsInsertCharLeftDoubleQuote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsInsertCharRightDoubleQuote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsInsertChar3DotLeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripForAlt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsParentFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsInsertLaoSyllableMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsHideSyllableMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsTranslateToBraille As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsBrailleLineBreak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsPrintOutputToGeneralPrinter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPrintOutputToLPT1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFontProportional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFontMonospace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFontBraille As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
End Class
