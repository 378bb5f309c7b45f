<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tyHeaderHooterForm
    Inherits System.Windows.Forms.Form

    'フォームが破棄される前の処理を行うために、Dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tyPageStartAt = New System.Windows.Forms.TextBox()
        Me.tyPageLowered = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Header1 = New System.Windows.Forms.GroupBox()
        Me.tyPreviewH1 = New System.Windows.Forms.Label()
        Me.tyHeader1 = New System.Windows.Forms.CheckBox()
        Me.tyHeader1PageShow = New System.Windows.Forms.CheckBox()
        Me.tyHeader1Right = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tyHeader1Left = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tyPreviewH2 = New System.Windows.Forms.Label()
        Me.tyHeader2 = New System.Windows.Forms.CheckBox()
        Me.tyHeader2PageShow = New System.Windows.Forms.CheckBox()
        Me.tyHeader2Right = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tyHeader2Left = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tyPreviewF1 = New System.Windows.Forms.Label()
        Me.tyFooter1 = New System.Windows.Forms.CheckBox()
        Me.tyFooter1PageShow = New System.Windows.Forms.CheckBox()
        Me.tyFooter1Right = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tyFooter1Left = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.tyPreviewF2 = New System.Windows.Forms.Label()
        Me.tyFooter2 = New System.Windows.Forms.CheckBox()
        Me.tyFooter2PageShow = New System.Windows.Forms.CheckBox()
        Me.tyFooter2Right = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tyFooter2Left = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tyOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tyLineWidth = New System.Windows.Forms.TextBox()
        Me.tyLinesPerPage = New System.Windows.Forms.TextBox()
        Me.tyFont = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.Header1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start at:"
        '
        'tyPageStartAt
        '
        Me.tyPageStartAt.Location = New System.Drawing.Point(61, 18)
        Me.tyPageStartAt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyPageStartAt.Name = "tyPageStartAt"
        Me.tyPageStartAt.Size = New System.Drawing.Size(41, 20)
        Me.tyPageStartAt.TabIndex = 1
        Me.tyPageStartAt.Text = "1"
        Me.tyPageStartAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tyPageLowered
        '
        Me.tyPageLowered.AutoSize = True
        Me.tyPageLowered.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyPageLowered.Checked = True
        Me.tyPageLowered.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyPageLowered.Location = New System.Drawing.Point(13, 43)
        Me.tyPageLowered.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyPageLowered.Name = "tyPageLowered"
        Me.tyPageLowered.Size = New System.Drawing.Size(132, 17)
        Me.tyPageLowered.TabIndex = 2
        Me.tyPageLowered.Text = "Use Lowered Number:"
        Me.tyPageLowered.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tyPageLowered)
        Me.GroupBox1.Controls.Add(Me.tyPageStartAt)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(163, 65)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Page Number"
        '
        'Header1
        '
        Me.Header1.Controls.Add(Me.tyPreviewH1)
        Me.Header1.Controls.Add(Me.tyHeader1)
        Me.Header1.Controls.Add(Me.tyHeader1PageShow)
        Me.Header1.Controls.Add(Me.tyHeader1Right)
        Me.Header1.Controls.Add(Me.Label3)
        Me.Header1.Controls.Add(Me.tyHeader1Left)
        Me.Header1.Controls.Add(Me.Label4)
        Me.Header1.Controls.Add(Me.Label2)
        Me.Header1.Location = New System.Drawing.Point(12, 96)
        Me.Header1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Header1.Name = "Header1"
        Me.Header1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Header1.Size = New System.Drawing.Size(697, 92)
        Me.Header1.TabIndex = 2
        Me.Header1.TabStop = False
        Me.Header1.Text = "Header 1st Line"
        '
        'tyPreviewH1
        '
        Me.tyPreviewH1.AutoSize = True
        Me.tyPreviewH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyPreviewH1.ForeColor = System.Drawing.Color.Blue
        Me.tyPreviewH1.Location = New System.Drawing.Point(73, 66)
        Me.tyPreviewH1.Name = "tyPreviewH1"
        Me.tyPreviewH1.Size = New System.Drawing.Size(279, 20)
        Me.tyPreviewH1.TabIndex = 3
        Me.tyPreviewH1.Text = "Zendelia-H1-Left #1 Zendelia-H1-Right"
        Me.tyPreviewH1.UseMnemonic = False
        '
        'tyHeader1
        '
        Me.tyHeader1.AutoSize = True
        Me.tyHeader1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyHeader1.Checked = True
        Me.tyHeader1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyHeader1.Location = New System.Drawing.Point(13, 20)
        Me.tyHeader1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader1.Name = "tyHeader1"
        Me.tyHeader1.Size = New System.Drawing.Size(134, 17)
        Me.tyHeader1.TabIndex = 5
        Me.tyHeader1.Text = "Show Header 1st Line:"
        Me.tyHeader1.UseVisualStyleBackColor = True
        '
        'tyHeader1PageShow
        '
        Me.tyHeader1PageShow.AutoSize = True
        Me.tyHeader1PageShow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyHeader1PageShow.Checked = True
        Me.tyHeader1PageShow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyHeader1PageShow.Location = New System.Drawing.Point(279, 44)
        Me.tyHeader1PageShow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader1PageShow.Name = "tyHeader1PageShow"
        Me.tyHeader1PageShow.Size = New System.Drawing.Size(124, 17)
        Me.tyHeader1PageShow.TabIndex = 7
        Me.tyHeader1PageShow.Text = "Show Page Number:"
        Me.tyHeader1PageShow.UseVisualStyleBackColor = True
        '
        'tyHeader1Right
        '
        Me.tyHeader1Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyHeader1Right.Location = New System.Drawing.Point(481, 39)
        Me.tyHeader1Right.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader1Right.Name = "tyHeader1Right"
        Me.tyHeader1Right.Size = New System.Drawing.Size(200, 26)
        Me.tyHeader1Right.TabIndex = 8
        Me.tyHeader1Right.Text = "Header1-Right"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(421, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Right Text:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tyHeader1Left
        '
        Me.tyHeader1Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tyHeader1Left.Location = New System.Drawing.Point(73, 39)
        Me.tyHeader1Left.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader1Left.Name = "tyHeader1Left"
        Me.tyHeader1Left.Size = New System.Drawing.Size(200, 26)
        Me.tyHeader1Left.TabIndex = 6
        Me.tyHeader1Left.Text = "Header1-Left"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Preview:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Left Text:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tyPreviewH2)
        Me.GroupBox2.Controls.Add(Me.tyHeader2)
        Me.GroupBox2.Controls.Add(Me.tyHeader2PageShow)
        Me.GroupBox2.Controls.Add(Me.tyHeader2Right)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tyHeader2Left)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 196)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(697, 92)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Header 2nd Line"
        '
        'tyPreviewH2
        '
        Me.tyPreviewH2.AutoSize = True
        Me.tyPreviewH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyPreviewH2.ForeColor = System.Drawing.Color.Blue
        Me.tyPreviewH2.Location = New System.Drawing.Point(73, 66)
        Me.tyPreviewH2.Name = "tyPreviewH2"
        Me.tyPreviewH2.Size = New System.Drawing.Size(279, 20)
        Me.tyPreviewH2.TabIndex = 3
        Me.tyPreviewH2.Text = "Zendelia-H2-Left #1 Zendelia-H2-Right"
        Me.tyPreviewH2.UseMnemonic = False
        '
        'tyHeader2
        '
        Me.tyHeader2.AutoSize = True
        Me.tyHeader2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyHeader2.Checked = True
        Me.tyHeader2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyHeader2.Location = New System.Drawing.Point(13, 20)
        Me.tyHeader2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader2.Name = "tyHeader2"
        Me.tyHeader2.Size = New System.Drawing.Size(138, 17)
        Me.tyHeader2.TabIndex = 9
        Me.tyHeader2.Text = "Show Header 2nd Line:"
        Me.tyHeader2.UseVisualStyleBackColor = True
        '
        'tyHeader2PageShow
        '
        Me.tyHeader2PageShow.AutoSize = True
        Me.tyHeader2PageShow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyHeader2PageShow.Checked = True
        Me.tyHeader2PageShow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyHeader2PageShow.Location = New System.Drawing.Point(279, 44)
        Me.tyHeader2PageShow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader2PageShow.Name = "tyHeader2PageShow"
        Me.tyHeader2PageShow.Size = New System.Drawing.Size(124, 17)
        Me.tyHeader2PageShow.TabIndex = 11
        Me.tyHeader2PageShow.Text = "Show Page Number:"
        Me.tyHeader2PageShow.UseVisualStyleBackColor = True
        '
        'tyHeader2Right
        '
        Me.tyHeader2Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyHeader2Right.Location = New System.Drawing.Point(481, 39)
        Me.tyHeader2Right.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader2Right.Name = "tyHeader2Right"
        Me.tyHeader2Right.Size = New System.Drawing.Size(200, 26)
        Me.tyHeader2Right.TabIndex = 12
        Me.tyHeader2Right.Text = "Header2-Right"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(421, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Right Text:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tyHeader2Left
        '
        Me.tyHeader2Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyHeader2Left.Location = New System.Drawing.Point(73, 39)
        Me.tyHeader2Left.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyHeader2Left.Name = "tyHeader2Left"
        Me.tyHeader2Left.Size = New System.Drawing.Size(200, 26)
        Me.tyHeader2Left.TabIndex = 10
        Me.tyHeader2Left.Text = "Header2-Left"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Preview:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Left Text:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tyPreviewF1)
        Me.GroupBox3.Controls.Add(Me.tyFooter1)
        Me.GroupBox3.Controls.Add(Me.tyFooter1PageShow)
        Me.GroupBox3.Controls.Add(Me.tyFooter1Right)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.tyFooter1Left)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 296)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(697, 92)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Footer 1st Line"
        '
        'tyPreviewF1
        '
        Me.tyPreviewF1.AutoSize = True
        Me.tyPreviewF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyPreviewF1.ForeColor = System.Drawing.Color.Blue
        Me.tyPreviewF1.Location = New System.Drawing.Point(73, 66)
        Me.tyPreviewF1.Name = "tyPreviewF1"
        Me.tyPreviewF1.Size = New System.Drawing.Size(275, 20)
        Me.tyPreviewF1.TabIndex = 3
        Me.tyPreviewF1.Text = "Zendelia-F1-Left #1 Zendelia-F1-Right"
        Me.tyPreviewF1.UseMnemonic = False
        '
        'tyFooter1
        '
        Me.tyFooter1.AutoSize = True
        Me.tyFooter1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyFooter1.Checked = True
        Me.tyFooter1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyFooter1.Location = New System.Drawing.Point(13, 20)
        Me.tyFooter1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter1.Name = "tyFooter1"
        Me.tyFooter1.Size = New System.Drawing.Size(129, 17)
        Me.tyFooter1.TabIndex = 13
        Me.tyFooter1.Text = "Show Footer 1st Line:"
        Me.tyFooter1.UseVisualStyleBackColor = True
        '
        'tyFooter1PageShow
        '
        Me.tyFooter1PageShow.AutoSize = True
        Me.tyFooter1PageShow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyFooter1PageShow.Checked = True
        Me.tyFooter1PageShow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyFooter1PageShow.Location = New System.Drawing.Point(279, 44)
        Me.tyFooter1PageShow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter1PageShow.Name = "tyFooter1PageShow"
        Me.tyFooter1PageShow.Size = New System.Drawing.Size(124, 17)
        Me.tyFooter1PageShow.TabIndex = 15
        Me.tyFooter1PageShow.Text = "Show Page Number:"
        Me.tyFooter1PageShow.UseVisualStyleBackColor = True
        '
        'tyFooter1Right
        '
        Me.tyFooter1Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyFooter1Right.Location = New System.Drawing.Point(481, 39)
        Me.tyFooter1Right.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter1Right.Name = "tyFooter1Right"
        Me.tyFooter1Right.Size = New System.Drawing.Size(200, 26)
        Me.tyFooter1Right.TabIndex = 16
        Me.tyFooter1Right.Text = "Footer1-Right"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(421, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Right Text:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tyFooter1Left
        '
        Me.tyFooter1Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyFooter1Left.Location = New System.Drawing.Point(73, 39)
        Me.tyFooter1Left.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter1Left.Name = "tyFooter1Left"
        Me.tyFooter1Left.Size = New System.Drawing.Size(200, 26)
        Me.tyFooter1Left.TabIndex = 14
        Me.tyFooter1Left.Text = "Footer1-Left"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Preview:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Left Text:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.tyPreviewF2)
        Me.GroupBox4.Controls.Add(Me.tyFooter2)
        Me.GroupBox4.Controls.Add(Me.tyFooter2PageShow)
        Me.GroupBox4.Controls.Add(Me.tyFooter2Right)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.tyFooter2Left)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 396)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(697, 92)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Footer 2nd Line"
        '
        'tyPreviewF2
        '
        Me.tyPreviewF2.AutoSize = True
        Me.tyPreviewF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyPreviewF2.ForeColor = System.Drawing.Color.Blue
        Me.tyPreviewF2.Location = New System.Drawing.Point(73, 66)
        Me.tyPreviewF2.Name = "tyPreviewF2"
        Me.tyPreviewF2.Size = New System.Drawing.Size(275, 20)
        Me.tyPreviewF2.TabIndex = 3
        Me.tyPreviewF2.Text = "Zendelia-F2-Left #1 Zendelia-F2-Right"
        Me.tyPreviewF2.UseMnemonic = False
        '
        'tyFooter2
        '
        Me.tyFooter2.AutoSize = True
        Me.tyFooter2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyFooter2.Checked = True
        Me.tyFooter2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyFooter2.Location = New System.Drawing.Point(13, 20)
        Me.tyFooter2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter2.Name = "tyFooter2"
        Me.tyFooter2.Size = New System.Drawing.Size(138, 17)
        Me.tyFooter2.TabIndex = 17
        Me.tyFooter2.Text = "Show Header 2nd Line:"
        Me.tyFooter2.UseVisualStyleBackColor = True
        '
        'tyFooter2PageShow
        '
        Me.tyFooter2PageShow.AutoSize = True
        Me.tyFooter2PageShow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tyFooter2PageShow.Checked = True
        Me.tyFooter2PageShow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tyFooter2PageShow.Location = New System.Drawing.Point(279, 44)
        Me.tyFooter2PageShow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter2PageShow.Name = "tyFooter2PageShow"
        Me.tyFooter2PageShow.Size = New System.Drawing.Size(124, 17)
        Me.tyFooter2PageShow.TabIndex = 19
        Me.tyFooter2PageShow.Text = "Show Page Number:"
        Me.tyFooter2PageShow.UseVisualStyleBackColor = True
        '
        'tyFooter2Right
        '
        Me.tyFooter2Right.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyFooter2Right.Location = New System.Drawing.Point(481, 39)
        Me.tyFooter2Right.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter2Right.Name = "tyFooter2Right"
        Me.tyFooter2Right.Size = New System.Drawing.Size(200, 26)
        Me.tyFooter2Right.TabIndex = 20
        Me.tyFooter2Right.Text = "Footer2-Right"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(421, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Right Text:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tyFooter2Left
        '
        Me.tyFooter2Left.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.tyFooter2Left.Location = New System.Drawing.Point(73, 39)
        Me.tyFooter2Left.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyFooter2Left.Name = "tyFooter2Left"
        Me.tyFooter2Left.Size = New System.Drawing.Size(200, 26)
        Me.tyFooter2Left.TabIndex = 18
        Me.tyFooter2Left.Text = "Footer2-Left"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Preview:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Left Text:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tyOK
        '
        Me.tyOK.Location = New System.Drawing.Point(433, 500)
        Me.tyOK.Name = "tyOK"
        Me.tyOK.Size = New System.Drawing.Size(79, 23)
        Me.tyOK.TabIndex = 22
        Me.tyOK.Text = "OK"
        Me.tyOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(532, 500)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 23)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(630, 500)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(79, 23)
        Me.btnApply.TabIndex = 24
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.tyLineWidth)
        Me.GroupBox5.Controls.Add(Me.tyLinesPerPage)
        Me.GroupBox5.Location = New System.Drawing.Point(219, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(153, 65)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Page Layout"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Line Width:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Lines per Page:"
        '
        'tyLineWidth
        '
        Me.tyLineWidth.Location = New System.Drawing.Point(99, 40)
        Me.tyLineWidth.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyLineWidth.Name = "tyLineWidth"
        Me.tyLineWidth.Size = New System.Drawing.Size(41, 20)
        Me.tyLineWidth.TabIndex = 4
        Me.tyLineWidth.Text = "40"
        Me.tyLineWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tyLinesPerPage
        '
        Me.tyLinesPerPage.Location = New System.Drawing.Point(99, 18)
        Me.tyLinesPerPage.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tyLinesPerPage.Name = "tyLinesPerPage"
        Me.tyLinesPerPage.Size = New System.Drawing.Size(41, 20)
        Me.tyLinesPerPage.TabIndex = 3
        Me.tyLinesPerPage.Text = "30"
        Me.tyLinesPerPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tyFont
        '
        Me.tyFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tyFont.ForeColor = System.Drawing.Color.Red
        Me.tyFont.Location = New System.Drawing.Point(28, 495)
        Me.tyFont.Name = "tyFont"
        Me.tyFont.Size = New System.Drawing.Size(73, 28)
        Me.tyFont.TabIndex = 21
        Me.tyFont.Text = "Font"
        Me.tyFont.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = My.Resources.Resources.HeaderFooter
        Me.PictureBox1.InitialImage = My.Resources.Resources.HeaderFooter
        Me.PictureBox1.Location = New System.Drawing.Point(378, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(141, 131)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'tyHeaderHooterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 531)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tyFont)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tyOK)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "tyHeaderHooterForm"
        Me.Text = "Header & Footer Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Header1.ResumeLayout(False)
        Me.Header1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tyPageStartAt As System.Windows.Forms.TextBox
    Friend WithEvents tyPageLowered As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Header1 As System.Windows.Forms.GroupBox
    Friend WithEvents tyHeader1 As System.Windows.Forms.CheckBox
    Friend WithEvents tyHeader1PageShow As System.Windows.Forms.CheckBox
    Friend WithEvents tyHeader1Right As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tyHeader1Left As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tyPreviewH1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tyPreviewH2 As System.Windows.Forms.Label
    Friend WithEvents tyHeader2 As System.Windows.Forms.CheckBox
    Friend WithEvents tyHeader2PageShow As System.Windows.Forms.CheckBox
    Friend WithEvents tyHeader2Right As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tyHeader2Left As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tyPreviewF1 As System.Windows.Forms.Label
    Friend WithEvents tyFooter1 As System.Windows.Forms.CheckBox
    Friend WithEvents tyFooter1PageShow As System.Windows.Forms.CheckBox
    Friend WithEvents tyFooter1Right As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tyFooter1Left As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tyPreviewF2 As System.Windows.Forms.Label
    Friend WithEvents tyFooter2 As System.Windows.Forms.CheckBox
    Friend WithEvents tyFooter2PageShow As System.Windows.Forms.CheckBox
    Friend WithEvents tyFooter2Right As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tyFooter2Left As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tyOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tyLineWidth As System.Windows.Forms.TextBox
    Friend WithEvents tyLinesPerPage As System.Windows.Forms.TextBox
    Friend WithEvents tyFont As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
