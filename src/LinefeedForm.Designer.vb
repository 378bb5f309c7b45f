<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LinefeedForm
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.lblInputNumber = New System.Windows.Forms.Label()
        Me.txtInputNumber = New TN_Editor.NumericTextBox()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(248, 66)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(248, 28)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(67, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'lblInputNumber
        '
        Me.lblInputNumber.AutoSize = True
        Me.lblInputNumber.Location = New System.Drawing.Point(37, 28)
        Me.lblInputNumber.Name = "lblInputNumber"
        Me.lblInputNumber.Size = New System.Drawing.Size(83, 13)
        Me.lblInputNumber.TabIndex = 6
        Me.lblInputNumber.Text = "Width (15-100) :"
        Me.lblInputNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtInputNumber
        '
        Me.txtInputNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.txtInputNumber.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtInputNumber.Location = New System.Drawing.Point(133, 47)
        Me.txtInputNumber.Name = "txtInputNumber"
        Me.txtInputNumber.Size = New System.Drawing.Size(82, 29)
        Me.txtInputNumber.TabIndex = 1
        Me.txtInputNumber.Text = "40"
        Me.txtInputNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LinefeedForm
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(344, 120)
        Me.Controls.Add(Me.txtInputNumber)
        Me.Controls.Add(Me.lblInputNumber)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LinefeedForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Wordwrap"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblInputNumber As System.Windows.Forms.Label
    Friend WithEvents txtInputNumber As NumericTextBox
End Class
