Imports System.Windows.Forms

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents cms6KeyEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFontOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rdbPseudo As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPseudo0 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbBraille0 As System.Windows.Forms.RadioButton
    Friend WithEvents cmsFontPseudo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFontBraille0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFontPseudo0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSpecialChrs As System.Windows.Forms.Button
    Friend WithEvents btnFile As System.Windows.Forms.Button
    Friend WithEvents btnFindPrev As System.Windows.Forms.Button
    Friend WithEvents btnFindNext As System.Windows.Forms.Button
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmsCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmsCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblArrow2 As System.Windows.Forms.Label
    Friend WithEvents lblArrow1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Azuki As Sgry.Azuki.WinForms.AzukiControl
    Friend WithEvents CtrlSquare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ctrl0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblExt As System.Windows.Forms.Label
    Friend WithEvents ComboFileType As System.Windows.Forms.ComboBox
    Friend WithEvents lblExt2 As System.Windows.Forms.Label

End Class
