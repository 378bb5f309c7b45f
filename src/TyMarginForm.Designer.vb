<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TyMarginForm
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.MarginL = New System.Windows.Forms.TextBox
        Me.MarginR = New System.Windows.Forms.TextBox
        Me.MarginT = New System.Windows.Forms.TextBox
        Me.MarginB = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Left Margin"
        Me.Label1.UseWaitCursor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Right Margin"
        Me.Label2.UseWaitCursor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Top Margin"
        Me.Label3.UseWaitCursor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "BottomMargin"
        Me.Label4.UseWaitCursor = True
        '
        'MarginL
        '
        Me.MarginL.Location = New System.Drawing.Point(132, 21)
        Me.MarginL.Name = "MarginL"
        Me.MarginL.Size = New System.Drawing.Size(45, 20)
        Me.MarginL.TabIndex = 1
        Me.MarginL.Text = "0"
        Me.MarginL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MarginR
        '
        Me.MarginR.Location = New System.Drawing.Point(132, 47)
        Me.MarginR.Name = "MarginR"
        Me.MarginR.Size = New System.Drawing.Size(45, 20)
        Me.MarginR.TabIndex = 1
        Me.MarginR.Text = "0"
        Me.MarginR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MarginT
        '
        Me.MarginT.Location = New System.Drawing.Point(132, 73)
        Me.MarginT.Name = "MarginT"
        Me.MarginT.Size = New System.Drawing.Size(45, 20)
        Me.MarginT.TabIndex = 1
        Me.MarginT.Text = "0"
        Me.MarginT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MarginB
        '
        Me.MarginB.Location = New System.Drawing.Point(132, 98)
        Me.MarginB.Name = "MarginB"
        Me.MarginB.Size = New System.Drawing.Size(45, 20)
        Me.MarginB.TabIndex = 1
        Me.MarginB.Text = "0"
        Me.MarginB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(125, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "10 - 40 mm"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(219, 95)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(67, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(220, 67)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 21)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TyMarginForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 135)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MarginB)
        Me.Controls.Add(Me.MarginT)
        Me.Controls.Add(Me.MarginR)
        Me.Controls.Add(Me.MarginL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "TyMarginForm"
        Me.Text = "Print Margin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MarginL As System.Windows.Forms.TextBox
    Friend WithEvents MarginR As System.Windows.Forms.TextBox
    Friend WithEvents MarginT As System.Windows.Forms.TextBox
    Friend WithEvents MarginB As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
