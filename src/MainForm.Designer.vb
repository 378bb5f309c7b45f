Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim FontInfo1 As Sgry.Azuki.FontInfo = New Sgry.Azuki.FontInfo
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.btnLoadFile = New System.Windows.Forms.Button
        Me.btnSaveFile = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.btnFontChange = New System.Windows.Forms.Button
        Me.chkExec6point = New System.Windows.Forms.CheckBox
        Me.cmbFontSize = New System.Windows.Forms.ComboBox
        Me.btnHelp = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdbBraille0 = New System.Windows.Forms.RadioButton
        Me.rdbPseudo0 = New System.Windows.Forms.RadioButton
        Me.rdbLaoMono = New System.Windows.Forms.RadioButton
        Me.rdbPseudo = New System.Windows.Forms.RadioButton
        Me.rdbBraille = New System.Windows.Forms.RadioButton
        Me.rdbLao = New System.Windows.Forms.RadioButton
        Me.lblArrow1 = New System.Windows.Forms.Label
        Me.lblArrow2 = New System.Windows.Forms.Label
        Me.chkHideSyllableSeparator = New System.Windows.Forms.CheckBox
        Me.btnInsertSyllableSeparator = New System.Windows.Forms.Button
        Me.btnPrintByBraillePrinter = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnPrintByTextPrinter = New System.Windows.Forms.Button
        Me.btnPrintByGeneralPrinter = New System.Windows.Forms.Button
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.Azuki = New Sgry.Azuki.WinForms.AzukiControl
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsRedo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsCut = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsFind = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsReplace = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsShowSelectedText2Braille = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsShowSeparatorOnLineNumber = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowRightMarginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripForChars = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsInsertChar3DotLeader = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsInsertCharLeftDoubleQuote = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsInsertCharRightDoubleQuote = New System.Windows.Forms.ToolStripMenuItem
        Me.CtrlSquare = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl6 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl7 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl8 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl9 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ctrl0 = New System.Windows.Forms.ToolStripMenuItem
        Me.CtrlSillMark = New System.Windows.Forms.ToolStripMenuItem
        Me.CtrlLCom = New System.Windows.Forms.ToolStripMenuItem
        Me.CtrlRCom = New System.Windows.Forms.ToolStripMenuItem
        Me.LaoMaiEk = New System.Windows.Forms.ToolStripMenuItem
        Me.LaoMaiTho = New System.Windows.Forms.ToolStripMenuItem
        Me.LaoMaiTi = New System.Windows.Forms.ToolStripMenuItem
        Me.LaoMaiCatawa = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripForAlt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsParentFile = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFileAppend = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFontProportional = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFontMonospace = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFontBraille = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFontPseudo = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFontBraille0 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFontPseudo0 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsFontOther = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsInsertLaoSyllableMark = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsTranslateToBraille = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsBrailleLineBreak = New System.Windows.Forms.ToolStripMenuItem
        Me.HeaderFooterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsHideSyllableMark = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.cms6KeyEntry = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmsPrintOutputToGeneralPrinter = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintByGenericTextDriverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsPrintOutputToLPT1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSpecialChrs = New System.Windows.Forms.Button
        Me.btnFile = New System.Windows.Forms.Button
        Me.btnFindPrev = New System.Windows.Forms.Button
        Me.btnFindNext = New System.Windows.Forms.Button
        Me.btnReplace = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.lblPageNo = New System.Windows.Forms.Label
        Me.BtnSpecialEdit = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ComboFileType = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblExt = New System.Windows.Forms.Label
        Me.lblExt2 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnExecuteReplace = New System.Windows.Forms.Button
        Me.btnPartialBreak = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Covert2Ascii = New System.Windows.Forms.ToolStripMenuItem
        Me.Space2SillableSpace = New System.Windows.Forms.ToolStripMenuItem
        Me.Act3Dots23Dot = New System.Windows.Forms.ToolStripMenuItem
        Me.FindNonNABCCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightMargin = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblLineNo = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStripForChars.SuspendLayout()
        Me.ContextMenuStripForAlt.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLoadFile
        '
        Me.btnLoadFile.AutoEllipsis = True
        Me.btnLoadFile.Location = New System.Drawing.Point(6, 9)
        Me.btnLoadFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New System.Drawing.Size(59, 25)
        Me.btnLoadFile.TabIndex = 1
        Me.btnLoadFile.Text = "Open"
        Me.btnLoadFile.UseVisualStyleBackColor = True
        '
        'btnSaveFile
        '
        Me.btnSaveFile.Location = New System.Drawing.Point(5, 44)
        Me.btnSaveFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSaveFile.Name = "btnSaveFile"
        Me.btnSaveFile.Size = New System.Drawing.Size(59, 25)
        Me.btnSaveFile.TabIndex = 2
        Me.btnSaveFile.Text = "Save As"
        Me.btnSaveFile.UseVisualStyleBackColor = True
        '
        'btnFontChange
        '
        Me.btnFontChange.Location = New System.Drawing.Point(18, 44)
        Me.btnFontChange.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFontChange.Name = "btnFontChange"
        Me.btnFontChange.Size = New System.Drawing.Size(159, 25)
        Me.btnFontChange.TabIndex = 9
        Me.btnFontChange.TabStop = False
        Me.btnFontChange.Text = "Other"
        Me.btnFontChange.UseVisualStyleBackColor = True
        '
        'chkExec6point
        '
        Me.chkExec6point.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkExec6point.BackColor = System.Drawing.SystemColors.Control
        Me.chkExec6point.Checked = True
        Me.chkExec6point.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExec6point.ForeColor = System.Drawing.Color.Blue
        Me.chkExec6point.Location = New System.Drawing.Point(820, 11)
        Me.chkExec6point.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkExec6point.Name = "chkExec6point"
        Me.chkExec6point.Size = New System.Drawing.Size(82, 25)
        Me.chkExec6point.TabIndex = 18
        Me.chkExec6point.Text = "6-Key Entry"
        Me.chkExec6point.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkExec6point.UseVisualStyleBackColor = False
        '
        'cmbFontSize
        '
        Me.cmbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFontSize.FormattingEnabled = True
        Me.cmbFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", _
                    "22", "24", "26", "28", "36", "48", "72"})
        Me.cmbFontSize.Location = New System.Drawing.Point(183, 46)
        Me.cmbFontSize.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbFontSize.Name = "cmbFontSize"
        Me.cmbFontSize.Size = New System.Drawing.Size(60, 21)
        Me.cmbFontSize.TabIndex = 10
        Me.cmbFontSize.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnHelp.Location = New System.Drawing.Point(908, 11)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(45, 25)
        Me.btnHelp.TabIndex = 19
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLoadFile)
        Me.GroupBox1.Controls.Add(Me.btnSaveFile)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(68, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'rdbBraille0
        '
        Me.rdbBraille0.AutoSize = True
        Me.rdbBraille0.Location = New System.Drawing.Point(191, 8)
        Me.rdbBraille0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbBraille0.Name = "rdbBraille0"
        Me.rdbBraille0.Size = New System.Drawing.Size(58, 17)
        Me.rdbBraille0.TabIndex = 7
        Me.rdbBraille0.Text = "ZeroW"
        Me.rdbBraille0.UseVisualStyleBackColor = True
        '
        'rdbPseudo0
        '
        Me.rdbPseudo0.AutoSize = True
        Me.rdbPseudo0.Location = New System.Drawing.Point(191, 27)
        Me.rdbPseudo0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbPseudo0.Name = "rdbPseudo0"
        Me.rdbPseudo0.Size = New System.Drawing.Size(58, 17)
        Me.rdbPseudo0.TabIndex = 8
        Me.rdbPseudo0.Text = "ZeroW"
        Me.rdbPseudo0.UseVisualStyleBackColor = True
        '
        'rdbLaoMono
        '
        Me.rdbLaoMono.AutoSize = True
        Me.rdbLaoMono.Location = New System.Drawing.Point(18, 25)
        Me.rdbLaoMono.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbLaoMono.Name = "rdbLaoMono"
        Me.rdbLaoMono.Size = New System.Drawing.Size(81, 17)
        Me.rdbLaoMono.TabIndex = 4
        Me.rdbLaoMono.Text = "Monospace"
        Me.rdbLaoMono.UseVisualStyleBackColor = True
        '
        'rdbPseudo
        '
        Me.rdbPseudo.AutoSize = True
        Me.rdbPseudo.Location = New System.Drawing.Point(120, 27)
        Me.rdbPseudo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbPseudo.Name = "rdbPseudo"
        Me.rdbPseudo.Size = New System.Drawing.Size(61, 17)
        Me.rdbPseudo.TabIndex = 6
        Me.rdbPseudo.Text = "Pseudo"
        Me.rdbPseudo.UseVisualStyleBackColor = True
        '
        'rdbBraille
        '
        Me.rdbBraille.AutoSize = True
        Me.rdbBraille.Location = New System.Drawing.Point(120, 8)
        Me.rdbBraille.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbBraille.Name = "rdbBraille"
        Me.rdbBraille.Size = New System.Drawing.Size(53, 17)
        Me.rdbBraille.TabIndex = 5
        Me.rdbBraille.Text = "Braille"
        Me.rdbBraille.UseVisualStyleBackColor = True
        '
        'rdbLao
        '
        Me.rdbLao.AutoSize = True
        Me.rdbLao.Location = New System.Drawing.Point(18, 8)
        Me.rdbLao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rdbLao.Name = "rdbLao"
        Me.rdbLao.Size = New System.Drawing.Size(81, 17)
        Me.rdbLao.TabIndex = 3
        Me.rdbLao.Text = "Proportional"
        Me.rdbLao.UseVisualStyleBackColor = True
        '
        'lblArrow1
        '
        Me.lblArrow1.AutoSize = True
        Me.lblArrow1.BackColor = System.Drawing.Color.Transparent
        Me.lblArrow1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblArrow1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblArrow1.Location = New System.Drawing.Point(177, 7)
        Me.lblArrow1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblArrow1.Name = "lblArrow1"
        Me.lblArrow1.Size = New System.Drawing.Size(18, 17)
        Me.lblArrow1.TabIndex = 7
        Me.lblArrow1.Text = "⇒"
        '
        'lblArrow2
        '
        Me.lblArrow2.AutoSize = True
        Me.lblArrow2.BackColor = System.Drawing.Color.Transparent
        Me.lblArrow2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblArrow2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblArrow2.Location = New System.Drawing.Point(177, 26)
        Me.lblArrow2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblArrow2.Name = "lblArrow2"
        Me.lblArrow2.Size = New System.Drawing.Size(18, 17)
        Me.lblArrow2.TabIndex = 8
        Me.lblArrow2.Text = "⇒"
        '
        'chkHideSyllableSeparator
        '
        Me.chkHideSyllableSeparator.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkHideSyllableSeparator.Location = New System.Drawing.Point(7, 44)
        Me.chkHideSyllableSeparator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkHideSyllableSeparator.Name = "chkHideSyllableSeparator"
        Me.chkHideSyllableSeparator.Size = New System.Drawing.Size(100, 25)
        Me.chkHideSyllableSeparator.TabIndex = 12
        Me.chkHideSyllableSeparator.Text = "Hide"
        Me.chkHideSyllableSeparator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkHideSyllableSeparator.UseVisualStyleBackColor = True
        '
        'btnInsertSyllableSeparator
        '
        Me.btnInsertSyllableSeparator.Location = New System.Drawing.Point(7, 9)
        Me.btnInsertSyllableSeparator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnInsertSyllableSeparator.Name = "btnInsertSyllableSeparator"
        Me.btnInsertSyllableSeparator.Size = New System.Drawing.Size(100, 25)
        Me.btnInsertSyllableSeparator.TabIndex = 11
        Me.btnInsertSyllableSeparator.Text = "(1) Syllable Check"
        Me.btnInsertSyllableSeparator.UseVisualStyleBackColor = True
        '
        'btnPrintByBraillePrinter
        '
        Me.btnPrintByBraillePrinter.ForeColor = System.Drawing.Color.Black
        Me.btnPrintByBraillePrinter.Location = New System.Drawing.Point(171, 9)
        Me.btnPrintByBraillePrinter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrintByBraillePrinter.Name = "btnPrintByBraillePrinter"
        Me.btnPrintByBraillePrinter.Size = New System.Drawing.Size(88, 25)
        Me.btnPrintByBraillePrinter.TabIndex = 17
        Me.btnPrintByBraillePrinter.TabStop = False
        Me.btnPrintByBraillePrinter.Text = "LPT1 Emboss"
        Me.btnPrintByBraillePrinter.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnPrintByTextPrinter)
        Me.GroupBox6.Controls.Add(Me.btnPrintByGeneralPrinter)
        Me.GroupBox6.Controls.Add(Me.btnPrintByBraillePrinter)
        Me.GroupBox6.Location = New System.Drawing.Point(694, 37)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox6.Size = New System.Drawing.Size(265, 43)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        '
        'btnPrintByTextPrinter
        '
        Me.btnPrintByTextPrinter.Location = New System.Drawing.Point(83, 9)
        Me.btnPrintByTextPrinter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrintByTextPrinter.Name = "btnPrintByTextPrinter"
        Me.btnPrintByTextPrinter.Size = New System.Drawing.Size(82, 25)
        Me.btnPrintByTextPrinter.TabIndex = 17
        Me.btnPrintByTextPrinter.Text = "USB Emboss"
        Me.btnPrintByTextPrinter.UseVisualStyleBackColor = True
        '
        'btnPrintByGeneralPrinter
        '
        Me.btnPrintByGeneralPrinter.Location = New System.Drawing.Point(5, 9)
        Me.btnPrintByGeneralPrinter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrintByGeneralPrinter.Name = "btnPrintByGeneralPrinter"
        Me.btnPrintByGeneralPrinter.Size = New System.Drawing.Size(75, 25)
        Me.btnPrintByGeneralPrinter.TabIndex = 16
        Me.btnPrintByGeneralPrinter.Text = "USB Print"
        Me.btnPrintByGeneralPrinter.UseVisualStyleBackColor = True
        '
        'PrintDialog
        '
        Me.PrintDialog.AllowPrintToFile = False
        Me.PrintDialog.UseEXDialog = True
        '
        'Azuki
        '
        Me.Azuki.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Azuki.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Azuki.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Azuki.ConvertsFullWidthSpaceToSpace = True
        Me.Azuki.ConvertsTabToSpaces = True
        Me.Azuki.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Azuki.DrawingOption = CType(767, Sgry.Azuki.DrawingOption)
        Me.Azuki.DrawsEofMark = True
        Me.Azuki.DrawsSpace = True
        Me.Azuki.FirstVisibleLine = 0
        Me.Azuki.Font = New System.Drawing.Font("MS UI Gothic", 20.0!)
        FontInfo1.Name = "MS UI Gothic"
        FontInfo1.Size = 20
        FontInfo1.Style = System.Drawing.FontStyle.Regular
        Me.Azuki.FontInfo = FontInfo1
        Me.Azuki.ForeColor = System.Drawing.Color.Black
        Me.Azuki.LeftMargin = 5
        Me.Azuki.Location = New System.Drawing.Point(0, 79)
        Me.Azuki.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Azuki.Name = "Azuki"
        Me.Azuki.ScrollPos = New System.Drawing.Point(0, 0)
        Me.Azuki.ScrollsBeyondLastLine = False
        Me.Azuki.ShowsDirtBar = False
        Me.Azuki.ShowsHRuler = True
        Me.Azuki.ShowsHScrollBar = False
        Me.Azuki.Size = New System.Drawing.Size(984, 521)
        Me.Azuki.TabIndex = 8
        Me.Azuki.TabWidth = 1
        Me.Azuki.UseCtrlTabToMoveFocus = False
        Me.Azuki.UsesTabForIndent = False
        Me.Azuki.ViewType = Sgry.Azuki.ViewType.WrappedProportional
        Me.Azuki.ViewWidth = 4162
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsUndo, Me.cmsRedo, Me.ToolStripSeparator2, Me.cmsCut, Me.cmsCopy, Me.cmsPaste, Me.cmsSelectAll, Me.ToolStripSeparator1, Me.cmsFind, Me.cmsReplace, Me.ToolStripSeparator3, Me.cmsShowSelectedText2Braille, Me.cmsShowSeparatorOnLineNumber, Me.ShowRightMarginToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(208, 264)
        Me.ContextMenuStrip1.Text = "ContextMenuStrip1"
        '
        'cmsUndo
        '
        Me.cmsUndo.Name = "cmsUndo"
        Me.cmsUndo.Size = New System.Drawing.Size(207, 22)
        Me.cmsUndo.Text = "Undo                    Ctrl+Z"
        '
        'cmsRedo
        '
        Me.cmsRedo.Name = "cmsRedo"
        Me.cmsRedo.Size = New System.Drawing.Size(207, 22)
        Me.cmsRedo.Text = "Redo                     Ctrl+Y"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(204, 6)
        '
        'cmsCut
        '
        Me.cmsCut.Name = "cmsCut"
        Me.cmsCut.Size = New System.Drawing.Size(207, 22)
        Me.cmsCut.Text = "Cut                       Ctrl+X"
        '
        'cmsCopy
        '
        Me.cmsCopy.Name = "cmsCopy"
        Me.cmsCopy.Size = New System.Drawing.Size(207, 22)
        Me.cmsCopy.Text = "Copy                    Ctrl+C"
        '
        'cmsPaste
        '
        Me.cmsPaste.Name = "cmsPaste"
        Me.cmsPaste.Size = New System.Drawing.Size(207, 22)
        Me.cmsPaste.Text = "Paste                    Ctrl+V"
        '
        'cmsSelectAll
        '
        Me.cmsSelectAll.Name = "cmsSelectAll"
        Me.cmsSelectAll.Size = New System.Drawing.Size(207, 22)
        Me.cmsSelectAll.Text = "Select All             Ctrl+A"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(204, 6)
        '
        'cmsFind
        '
        Me.cmsFind.Name = "cmsFind"
        Me.cmsFind.Size = New System.Drawing.Size(207, 22)
        Me.cmsFind.Text = "Find                     Ctrl+F"
        '
        'cmsReplace
        '
        Me.cmsReplace.Name = "cmsReplace"
        Me.cmsReplace.Size = New System.Drawing.Size(207, 22)
        Me.cmsReplace.Text = "Replace               Crtl+R"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(204, 6)
        '
        'cmsShowSelectedText2Braille
        '
        Me.cmsShowSelectedText2Braille.Name = "cmsShowSelectedText2Braille"
        Me.cmsShowSelectedText2Braille.Size = New System.Drawing.Size(207, 22)
        Me.cmsShowSelectedText2Braille.Text = "Translate Selection Ctrl+T"
        '
        'cmsShowSeparatorOnLineNumber
        '
        Me.cmsShowSeparatorOnLineNumber.Name = "cmsShowSeparatorOnLineNumber"
        Me.cmsShowSeparatorOnLineNumber.Size = New System.Drawing.Size(207, 22)
        Me.cmsShowSeparatorOnLineNumber.Text = "Show Page Separator"
        '
        'ShowRightMarginToolStripMenuItem
        '
        Me.ShowRightMarginToolStripMenuItem.Name = "ShowRightMarginToolStripMenuItem"
        Me.ShowRightMarginToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ShowRightMarginToolStripMenuItem.Text = "Show Right Margin Line"
        '
        'ContextMenuStripForChars
        '
        Me.ContextMenuStripForChars.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ContextMenuStripForChars.ImageScalingSize = New System.Drawing.Size(16, 12)
        Me.ContextMenuStripForChars.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsInsertChar3DotLeader, Me.cmsInsertCharLeftDoubleQuote, Me.cmsInsertCharRightDoubleQuote, Me.CtrlSquare, Me.Ctrl1, Me.Ctrl2, Me.Ctrl3, Me.Ctrl4, Me.Ctrl5, Me.Ctrl6, Me.Ctrl7, Me.Ctrl8, Me.Ctrl9, Me.Ctrl0, Me.CtrlSillMark, Me.CtrlLCom, Me.CtrlRCom, Me.LaoMaiEk, Me.LaoMaiTho, Me.LaoMaiTi, Me.LaoMaiCatawa})
        Me.ContextMenuStripForChars.Name = "ContextMenuStrip2"
        Me.ContextMenuStripForChars.Size = New System.Drawing.Size(323, 508)
        Me.ContextMenuStripForChars.Text = "Special Characters [F10]"
        '
        'cmsInsertChar3DotLeader
        '
        Me.cmsInsertChar3DotLeader.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmsInsertChar3DotLeader.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmsInsertChar3DotLeader.Name = "cmsInsertChar3DotLeader"
        Me.cmsInsertChar3DotLeader.Size = New System.Drawing.Size(322, 24)
        Me.cmsInsertChar3DotLeader.Text = "…  [3-Dot-Leader]           Ctrl + >"
        '
        'cmsInsertCharLeftDoubleQuote
        '
        Me.cmsInsertCharLeftDoubleQuote.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmsInsertCharLeftDoubleQuote.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.cmsInsertCharLeftDoubleQuote.Name = "cmsInsertCharLeftDoubleQuote"
        Me.cmsInsertCharLeftDoubleQuote.Size = New System.Drawing.Size(322, 24)
        Me.cmsInsertCharLeftDoubleQuote.Text = "❝ [Left-Double-Quote]    Ctrl + """
        '
        'cmsInsertCharRightDoubleQuote
        '
        Me.cmsInsertCharRightDoubleQuote.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmsInsertCharRightDoubleQuote.Name = "cmsInsertCharRightDoubleQuote"
        Me.cmsInsertCharRightDoubleQuote.Size = New System.Drawing.Size(322, 24)
        Me.cmsInsertCharRightDoubleQuote.Text = "❞ [Right-Double-Quote]  Shift + Ctrl + """
        '
        'CtrlSquare
        '
        Me.CtrlSquare.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CtrlSquare.Name = "CtrlSquare"
        Me.CtrlSquare.Size = New System.Drawing.Size(322, 24)
        Me.CtrlSquare.Text = "◆           Ctrl + <"
        '
        'Ctrl1
        '
        Me.Ctrl1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl1.Name = "Ctrl1"
        Me.Ctrl1.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl1.Text = "①　　　　　Ctrl + 1"
        '
        'Ctrl2
        '
        Me.Ctrl2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl2.Name = "Ctrl2"
        Me.Ctrl2.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl2.Text = "②　　　　　Ctrl + 2"
        '
        'Ctrl3
        '
        Me.Ctrl3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl3.Name = "Ctrl3"
        Me.Ctrl3.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl3.Text = "③　　　　　Ctrl + 3"
        '
        'Ctrl4
        '
        Me.Ctrl4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl4.Name = "Ctrl4"
        Me.Ctrl4.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl4.Text = "④　　　　　Ctrl + 4"
        '
        'Ctrl5
        '
        Me.Ctrl5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl5.Name = "Ctrl5"
        Me.Ctrl5.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl5.Text = "⑤　　　　　Ctrl + 5"
        '
        'Ctrl6
        '
        Me.Ctrl6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl6.Name = "Ctrl6"
        Me.Ctrl6.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl6.Text = "⑥　　　　　Ctrl + 6"
        '
        'Ctrl7
        '
        Me.Ctrl7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl7.Name = "Ctrl7"
        Me.Ctrl7.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl7.Text = "⑦　　　　　Ctrl + 7"
        '
        'Ctrl8
        '
        Me.Ctrl8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl8.Name = "Ctrl8"
        Me.Ctrl8.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl8.Text = "⑧　　　　　Ctrl + 8"
        '
        'Ctrl9
        '
        Me.Ctrl9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl9.Name = "Ctrl9"
        Me.Ctrl9.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl9.Text = "⑨　　　　　Ctrl + 9"
        '
        'Ctrl0
        '
        Me.Ctrl0.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Ctrl0.Name = "Ctrl0"
        Me.Ctrl0.Size = New System.Drawing.Size(322, 24)
        Me.Ctrl0.Text = "⓪　　　　　Ctrl + 0"
        '
        'CtrlSillMark
        '
        Me.CtrlSillMark.Name = "CtrlSillMark"
        Me.CtrlSillMark.Size = New System.Drawing.Size(322, 24)
        Me.CtrlSillMark.Text = "｜ [Syllable Separator]       Ctrl + | \"
        '
        'CtrlLCom
        '
        Me.CtrlLCom.Name = "CtrlLCom"
        Me.CtrlLCom.Size = New System.Drawing.Size(322, 24)
        Me.CtrlLCom.Text = "{   [Left Commnet Out]     Ctrl + { ["
        '
        'CtrlRCom
        '
        Me.CtrlRCom.Name = "CtrlRCom"
        Me.CtrlRCom.Size = New System.Drawing.Size(322, 24)
        Me.CtrlRCom.Text = " }  [Right Commnet Out]   Ctrl + } ]"
        '
        'LaoMaiEk
        '
        Me.LaoMaiEk.Name = "LaoMaiEk"
        Me.LaoMaiEk.Size = New System.Drawing.Size(322, 24)
        Me.LaoMaiEk.Text = "່  [Lao Mai Ek]            Shift + Ctrl +1"
        Me.LaoMaiEk.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'LaoMaiTho
        '
        Me.LaoMaiTho.Name = "LaoMaiTho"
        Me.LaoMaiTho.Size = New System.Drawing.Size(322, 24)
        Me.LaoMaiTho.Text = "້  [Lao Mai Tho]          Shift + Ctrl +2"
        '
        'LaoMaiTi
        '
        Me.LaoMaiTi.Name = "LaoMaiTi"
        Me.LaoMaiTi.Size = New System.Drawing.Size(322, 24)
        Me.LaoMaiTi.Text = "໊  [Lao Mai Ti]             Shift + Ctrl +3"
        '
        'LaoMaiCatawa
        '
        Me.LaoMaiCatawa.Name = "LaoMaiCatawa"
        Me.LaoMaiCatawa.Size = New System.Drawing.Size(322, 24)
        Me.LaoMaiCatawa.Text = "໋  [Lao Mai Catawa]    Shift + Ctrl +4"
        '
        'ContextMenuStripForAlt
        '
        Me.ContextMenuStripForAlt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsParentFile, Me.FontToolStripMenuItem, Me.ToolStripMenuItem1, Me.cmsInsertLaoSyllableMark, Me.cmsTranslateToBraille, Me.cmsBrailleLineBreak, Me.HeaderFooterToolStripMenuItem, Me.cmsHideSyllableMark, Me.ToolStripMenuItem3, Me.cms6KeyEntry, Me.cmsHelp, Me.ToolStripMenuItem2, Me.cmsPrintOutputToGeneralPrinter, Me.PrintByGenericTextDriverToolStripMenuItem, Me.cmsPrintOutputToLPT1, Me.ToolStripMenuItem4})
        Me.ContextMenuStripForAlt.Name = "ContextMenuStripForAlt"
        Me.ContextMenuStripForAlt.Size = New System.Drawing.Size(320, 316)
        '
        'cmsParentFile
        '
        Me.cmsParentFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsFileOpen, Me.cmsFileAppend, Me.cmsFileSave, Me.NewToolStripMenuItem})
        Me.cmsParentFile.Name = "cmsParentFile"
        Me.cmsParentFile.Size = New System.Drawing.Size(319, 24)
        Me.cmsParentFile.Text = "File"
        '
        'cmsFileOpen
        '
        Me.cmsFileOpen.Name = "cmsFileOpen"
        Me.cmsFileOpen.Size = New System.Drawing.Size(194, 24)
        Me.cmsFileOpen.Text = "Open"
        '
        'cmsFileAppend
        '
        Me.cmsFileAppend.Name = "cmsFileAppend"
        Me.cmsFileAppend.Size = New System.Drawing.Size(194, 24)
        Me.cmsFileAppend.Text = "Append  Ctrl + W"
        '
        'cmsFileSave
        '
        Me.cmsFileSave.Name = "cmsFileSave"
        Me.cmsFileSave.Size = New System.Drawing.Size(194, 24)
        Me.cmsFileSave.Text = "Save As"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(194, 24)
        Me.NewToolStripMenuItem.Text = "New        Crtl + N"
        '
        'FontToolStripMenuItem
        '
        Me.FontToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsFontProportional, Me.cmsFontMonospace, Me.cmsFontBraille, Me.cmsFontPseudo, Me.cmsFontBraille0, Me.cmsFontPseudo0, Me.cmsFontOther})
        Me.FontToolStripMenuItem.Name = "FontToolStripMenuItem"
        Me.FontToolStripMenuItem.Size = New System.Drawing.Size(319, 24)
        Me.FontToolStripMenuItem.Text = "Font"
        '
        'cmsFontProportional
        '
        Me.cmsFontProportional.Name = "cmsFontProportional"
        Me.cmsFontProportional.Size = New System.Drawing.Size(175, 24)
        Me.cmsFontProportional.Text = "Proportional"
        '
        'cmsFontMonospace
        '
        Me.cmsFontMonospace.Name = "cmsFontMonospace"
        Me.cmsFontMonospace.Size = New System.Drawing.Size(175, 24)
        Me.cmsFontMonospace.Text = "Monospace"
        '
        'cmsFontBraille
        '
        Me.cmsFontBraille.Name = "cmsFontBraille"
        Me.cmsFontBraille.Size = New System.Drawing.Size(175, 24)
        Me.cmsFontBraille.Text = "Braille"
        '
        'cmsFontPseudo
        '
        Me.cmsFontPseudo.Name = "cmsFontPseudo"
        Me.cmsFontPseudo.Size = New System.Drawing.Size(175, 24)
        Me.cmsFontPseudo.Text = "Pseudo"
        '
        'cmsFontBraille0
        '
        Me.cmsFontBraille0.Name = "cmsFontBraille0"
        Me.cmsFontBraille0.Size = New System.Drawing.Size(175, 24)
        Me.cmsFontBraille0.Text = "Braille ZeroW"
        '
        'cmsFontPseudo0
        '
        Me.cmsFontPseudo0.Name = "cmsFontPseudo0"
        Me.cmsFontPseudo0.Size = New System.Drawing.Size(175, 24)
        Me.cmsFontPseudo0.Text = "Pseudo ZeroW"
        '
        'cmsFontOther
        '
        Me.cmsFontOther.Name = "cmsFontOther"
        Me.cmsFontOther.Size = New System.Drawing.Size(175, 24)
        Me.cmsFontOther.Text = "Other"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(316, 6)
        '
        'cmsInsertLaoSyllableMark
        '
        Me.cmsInsertLaoSyllableMark.Name = "cmsInsertLaoSyllableMark"
        Me.cmsInsertLaoSyllableMark.Size = New System.Drawing.Size(319, 24)
        Me.cmsInsertLaoSyllableMark.Text = "(1) Insert Lao Syllable Mark   Ctrl + B"
        '
        'cmsTranslateToBraille
        '
        Me.cmsTranslateToBraille.Name = "cmsTranslateToBraille"
        Me.cmsTranslateToBraille.Size = New System.Drawing.Size(319, 24)
        Me.cmsTranslateToBraille.Text = "(2) Translate to Braille"
        '
        'cmsBrailleLineBreak
        '
        Me.cmsBrailleLineBreak.Name = "cmsBrailleLineBreak"
        Me.cmsBrailleLineBreak.Size = New System.Drawing.Size(319, 24)
        Me.cmsBrailleLineBreak.Text = "(3) Word Wrap"
        '
        'HeaderFooterToolStripMenuItem
        '
        Me.HeaderFooterToolStripMenuItem.Name = "HeaderFooterToolStripMenuItem"
        Me.HeaderFooterToolStripMenuItem.Size = New System.Drawing.Size(319, 24)
        Me.HeaderFooterToolStripMenuItem.Text = "(4) Header/Footer"
        '
        'cmsHideSyllableMark
        '
        Me.cmsHideSyllableMark.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!)
        Me.cmsHideSyllableMark.Name = "cmsHideSyllableMark"
        Me.cmsHideSyllableMark.Size = New System.Drawing.Size(319, 24)
        Me.cmsHideSyllableMark.Text = "Hide/Un-Hide Syllable Mark"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(316, 6)
        '
        'cms6KeyEntry
        '
        Me.cms6KeyEntry.Name = "cms6KeyEntry"
        Me.cms6KeyEntry.Size = New System.Drawing.Size(319, 24)
        Me.cms6KeyEntry.Text = "6-Key Entry"
        '
        'cmsHelp
        '
        Me.cmsHelp.Name = "cmsHelp"
        Me.cmsHelp.Size = New System.Drawing.Size(319, 24)
        Me.cmsHelp.Text = "Help"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(316, 6)
        '
        'cmsPrintOutputToGeneralPrinter
        '
        Me.cmsPrintOutputToGeneralPrinter.Name = "cmsPrintOutputToGeneralPrinter"
        Me.cmsPrintOutputToGeneralPrinter.Size = New System.Drawing.Size(319, 24)
        Me.cmsPrintOutputToGeneralPrinter.Text = "Print by Printer Driver"
        '
        'PrintByGenericTextDriverToolStripMenuItem
        '
        Me.PrintByGenericTextDriverToolStripMenuItem.Name = "PrintByGenericTextDriverToolStripMenuItem"
        Me.PrintByGenericTextDriverToolStripMenuItem.Size = New System.Drawing.Size(319, 24)
        Me.PrintByGenericTextDriverToolStripMenuItem.Text = "Emboss by Generic Text Driver"
        '
        'cmsPrintOutputToLPT1
        '
        Me.cmsPrintOutputToLPT1.Name = "cmsPrintOutputToLPT1"
        Me.cmsPrintOutputToLPT1.Size = New System.Drawing.Size(319, 24)
        Me.cmsPrintOutputToLPT1.Text = "Emboss by LPT1"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(316, 6)
        '
        'btnSpecialChrs
        '
        Me.btnSpecialChrs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpecialChrs.Location = New System.Drawing.Point(863, 7)
        Me.btnSpecialChrs.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSpecialChrs.Name = "btnSpecialChrs"
        Me.btnSpecialChrs.Size = New System.Drawing.Size(102, 22)
        Me.btnSpecialChrs.TabIndex = 24
        Me.btnSpecialChrs.TabStop = False
        Me.btnSpecialChrs.Text = "F10  Special Chrs"
        Me.btnSpecialChrs.UseVisualStyleBackColor = True
        '
        'btnFile
        '
        Me.btnFile.Location = New System.Drawing.Point(7, 7)
        Me.btnFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(80, 22)
        Me.btnFile.TabIndex = 20
        Me.btnFile.TabStop = False
        Me.btnFile.Text = "F1  File"
        Me.btnFile.UseVisualStyleBackColor = True
        '
        'btnFindPrev
        '
        Me.btnFindPrev.Location = New System.Drawing.Point(93, 7)
        Me.btnFindPrev.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFindPrev.Name = "btnFindPrev"
        Me.btnFindPrev.Size = New System.Drawing.Size(80, 22)
        Me.btnFindPrev.TabIndex = 21
        Me.btnFindPrev.TabStop = False
        Me.btnFindPrev.Text = "F2  ← Find"
        Me.btnFindPrev.UseVisualStyleBackColor = True
        '
        'btnFindNext
        '
        Me.btnFindNext.Location = New System.Drawing.Point(178, 7)
        Me.btnFindNext.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFindNext.Name = "btnFindNext"
        Me.btnFindNext.Size = New System.Drawing.Size(80, 22)
        Me.btnFindNext.TabIndex = 22
        Me.btnFindNext.TabStop = False
        Me.btnFindNext.Text = "F3  Find →"
        Me.btnFindNext.UseVisualStyleBackColor = True
        '
        'btnReplace
        '
        Me.btnReplace.Location = New System.Drawing.Point(263, 7)
        Me.btnReplace.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(80, 22)
        Me.btnReplace.TabIndex = 23
        Me.btnReplace.TabStop = False
        Me.btnReplace.Text = "F4  Replace"
        Me.btnReplace.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lblLineNo)
        Me.GroupBox7.Controls.Add(Me.lblPageNo)
        Me.GroupBox7.Controls.Add(Me.BtnSpecialEdit)
        Me.GroupBox7.Controls.Add(Me.btnRefresh)
        Me.GroupBox7.Controls.Add(Me.btnSpecialChrs)
        Me.GroupBox7.Controls.Add(Me.btnReplace)
        Me.GroupBox7.Controls.Add(Me.btnFindNext)
        Me.GroupBox7.Controls.Add(Me.btnFindPrev)
        Me.GroupBox7.Controls.Add(Me.btnFile)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox7.Location = New System.Drawing.Point(0, 600)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(984, 31)
        Me.GroupBox7.TabIndex = 119
        Me.GroupBox7.TabStop = False
        '
        'lblPageNo
        '
        Me.lblPageNo.AutoSize = True
        Me.lblPageNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPageNo.ForeColor = System.Drawing.Color.Blue
        Me.lblPageNo.Location = New System.Drawing.Point(586, 10)
        Me.lblPageNo.Name = "lblPageNo"
        Me.lblPageNo.Size = New System.Drawing.Size(70, 15)
        Me.lblPageNo.TabIndex = 28
        Me.lblPageNo.Text = "Page: 9999"
        '
        'BtnSpecialEdit
        '
        Me.BtnSpecialEdit.Location = New System.Drawing.Point(440, 7)
        Me.BtnSpecialEdit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnSpecialEdit.Name = "BtnSpecialEdit"
        Me.BtnSpecialEdit.Size = New System.Drawing.Size(133, 22)
        Me.BtnSpecialEdit.TabIndex = 27
        Me.BtnSpecialEdit.Text = "F6 Special Edit for Eng"
        Me.BtnSpecialEdit.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(350, 7)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(84, 22)
        Me.btnRefresh.TabIndex = 26
        Me.btnRefresh.Text = "F5 Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(713, 11)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 25)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "(4) Header/Footer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboFileType
        '
        Me.ComboFileType.BackColor = System.Drawing.SystemColors.Control
        Me.ComboFileType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboFileType.ForeColor = System.Drawing.Color.Blue
        Me.ComboFileType.FormattingEnabled = True
        Me.ComboFileType.Items.AddRange(New Object() {" Suorce Lao File", " Syllable Breaked Lao File", " Translated Braille File", " Non Syllable Braille File", " Wordwraped Braille File", " Finalized Braille File"})
        Me.ComboFileType.Location = New System.Drawing.Point(464, 48)
        Me.ComboFileType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboFileType.Name = "ComboFileType"
        Me.ComboFileType.Size = New System.Drawing.Size(229, 23)
        Me.ComboFileType.TabIndex = 150
        Me.ComboFileType.Text = " Suorce Lao File"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbBraille0)
        Me.GroupBox2.Controls.Add(Me.rdbPseudo0)
        Me.GroupBox2.Controls.Add(Me.rdbLaoMono)
        Me.GroupBox2.Controls.Add(Me.rdbPseudo)
        Me.GroupBox2.Controls.Add(Me.rdbBraille)
        Me.GroupBox2.Controls.Add(Me.rdbLao)
        Me.GroupBox2.Controls.Add(Me.btnFontChange)
        Me.GroupBox2.Controls.Add(Me.cmbFontSize)
        Me.GroupBox2.Controls.Add(Me.lblArrow1)
        Me.GroupBox2.Controls.Add(Me.lblArrow2)
        Me.GroupBox2.Location = New System.Drawing.Point(81, 2)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(255, 72)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkHideSyllableSeparator)
        Me.GroupBox5.Controls.Add(Me.btnInsertSyllableSeparator)
        Me.GroupBox5.Location = New System.Drawing.Point(343, 2)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox5.Size = New System.Drawing.Size(115, 72)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'lblExt
        '
        Me.lblExt.AutoSize = True
        Me.lblExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExt.ForeColor = System.Drawing.Color.Blue
        Me.lblExt.Location = New System.Drawing.Point(937, 52)
        Me.lblExt.Name = "lblExt"
        Me.lblExt.Size = New System.Drawing.Size(22, 15)
        Me.lblExt.TabIndex = 121
        Me.lblExt.Text = ".txt"
        Me.lblExt.Visible = False
        '
        'lblExt2
        '
        Me.lblExt2.AutoSize = True
        Me.lblExt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExt2.ForeColor = System.Drawing.Color.Blue
        Me.lblExt2.Location = New System.Drawing.Point(627, 50)
        Me.lblExt2.Name = "lblExt2"
        Me.lblExt2.Size = New System.Drawing.Size(38, 15)
        Me.lblExt2.TabIndex = 122
        Me.lblExt2.Text = "(*.txt )"
        Me.lblExt2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.arrow
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(577, 13)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(12, 21)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 112
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.arrow
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(464, 12)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(12, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 111
        Me.PictureBox1.TabStop = False
        '
        'btnExecuteReplace
        '
        Me.btnExecuteReplace.Location = New System.Drawing.Point(479, 11)
        Me.btnExecuteReplace.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnExecuteReplace.Name = "btnExecuteReplace"
        Me.btnExecuteReplace.Size = New System.Drawing.Size(94, 25)
        Me.btnExecuteReplace.TabIndex = 13
        Me.btnExecuteReplace.Text = "(2) Translate"
        Me.btnExecuteReplace.UseVisualStyleBackColor = True
        '
        'btnPartialBreak
        '
        Me.btnPartialBreak.Location = New System.Drawing.Point(593, 11)
        Me.btnPartialBreak.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPartialBreak.Name = "btnPartialBreak"
        Me.btnPartialBreak.Size = New System.Drawing.Size(98, 25)
        Me.btnPartialBreak.TabIndex = 14
        Me.btnPartialBreak.Text = "(3) Word Wrap"
        Me.btnPartialBreak.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.arrow
        Me.PictureBox3.InitialImage = Nothing
        Me.PictureBox3.Location = New System.Drawing.Point(696, 13)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(12, 21)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 151
        Me.PictureBox3.TabStop = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Covert2Ascii, Me.Space2SillableSpace, Me.Act3Dots23Dot, Me.FindNonNABCCToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(262, 100)
        '
        'Covert2Ascii
        '
        Me.Covert2Ascii.Name = "Covert2Ascii"
        Me.Covert2Ascii.Size = New System.Drawing.Size(261, 24)
        Me.Covert2Ascii.Text = "Convert to Ascii"
        '
        'Space2SillableSpace
        '
        Me.Space2SillableSpace.Name = "Space2SillableSpace"
        Me.Space2SillableSpace.Size = New System.Drawing.Size(261, 24)
        Me.Space2SillableSpace.Text = "Add Syllable Mark to Space"
        '
        'Act3Dots23Dot
        '
        Me.Act3Dots23Dot.Name = "Act3Dots23Dot"
        Me.Act3Dots23Dot.Size = New System.Drawing.Size(261, 24)
        Me.Act3Dots23Dot.Text = "3 Dots to Underscore( _ )"
        '
        'FindNonNABCCToolStripMenuItem
        '
        Me.FindNonNABCCToolStripMenuItem.Name = "FindNonNABCCToolStripMenuItem"
        Me.FindNonNABCCToolStripMenuItem.Size = New System.Drawing.Size(261, 24)
        Me.FindNonNABCCToolStripMenuItem.Text = "Find Non-NABCC"
        '
        'RightMargin
        '
        Me.RightMargin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RightMargin.BackColor = System.Drawing.Color.Blue
        Me.RightMargin.FlatAppearance.BorderSize = 0
        Me.RightMargin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RightMargin.ForeColor = System.Drawing.Color.Blue
        Me.RightMargin.Location = New System.Drawing.Point(678, 79)
        Me.RightMargin.Margin = New System.Windows.Forms.Padding(0)
        Me.RightMargin.Name = "RightMargin"
        Me.RightMargin.Size = New System.Drawing.Size(1, 502)
        Me.RightMargin.TabIndex = 152
        Me.RightMargin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RightMargin.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lblLineNo
        '
        Me.lblLineNo.AutoSize = True
        Me.lblLineNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLineNo.ForeColor = System.Drawing.Color.Blue
        Me.lblLineNo.Location = New System.Drawing.Point(660, 10)
        Me.lblLineNo.Name = "lblLineNo"
        Me.lblLineNo.Size = New System.Drawing.Size(102, 15)
        Me.lblLineNo.TabIndex = 29
        Me.lblLineNo.Text = "Line: 1500 / 2000"
        '
        'MainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(984, 631)
        Me.Controls.Add(Me.RightMargin)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnPartialBreak)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btnExecuteReplace)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblExt2)
        Me.Controls.Add(Me.chkExec6point)
        Me.Controls.Add(Me.lblExt)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Azuki)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ComboFileType)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "tyLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.tyLocation
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(300, 321)
        Me.Name = "MainForm"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStripForChars.ResumeLayout(False)
        Me.ContextMenuStripForAlt.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
