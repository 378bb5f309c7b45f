<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrailleForm
  Inherits System.Windows.Forms.Form

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
    Dim fi1 As Sgry.Azuki.FontInfo = New Sgry.Azuki.FontInfo
    Me.Azuki = New Sgry.Azuki.WinForms.AzukiControl
    Me.tyChangeFont = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'Azuki
    '
    Me.Azuki.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Azuki.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.Azuki.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.Azuki.DrawingOption = CType(15, Sgry.Azuki.DrawingOption)
    Me.Azuki.DrawsSpace = True
    Me.Azuki.FirstVisibleLine = 0
    Me.Azuki.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
    fi1.Name = "MS UI Gothic"
    fi1.Size = 9
    fi1.Style = System.Drawing.FontStyle.Regular
    Me.Azuki.FontInfo = fi1
    Me.Azuki.ForeColor = System.Drawing.Color.Black
    Me.Azuki.HighlightsCurrentLine = False
    Me.Azuki.HighlightsMatchedBracket = False
    Me.Azuki.IsReadOnly = True
    Me.Azuki.Location = New System.Drawing.Point(0, 0)
    Me.Azuki.Name = "Azuki"
    Me.Azuki.ScrollPos = New System.Drawing.Point(0, 0)
    Me.Azuki.ScrollsBeyondLastLine = False
    Me.Azuki.ShowsDirtBar = False
    Me.Azuki.ShowsHScrollBar = False
    Me.Azuki.ShowsLineNumber = False
    Me.Azuki.Size = New System.Drawing.Size(584, 194)
    Me.Azuki.TabIndex = 105
    Me.Azuki.ViewType = Sgry.Azuki.ViewType.Draft
    Me.Azuki.ViewWidth = 4097
    '
    'tyChangeFont
    '
    Me.tyChangeFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.tyChangeFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tyChangeFont.ForeColor = System.Drawing.Color.Red
    Me.tyChangeFont.Location = New System.Drawing.Point(0, 200)
    Me.tyChangeFont.Name = "tyChangeFont"
    Me.tyChangeFont.Size = New System.Drawing.Size(75, 29)
    Me.tyChangeFont.TabIndex = 106
    Me.tyChangeFont.Text = "Font"
    Me.tyChangeFont.UseVisualStyleBackColor = True
    '
    'BrailleForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(584, 229)
    Me.Controls.Add(Me.tyChangeFont)
    Me.Controls.Add(Me.Azuki)
    Me.MinimumSize = New System.Drawing.Size(500, 213)
    Me.Name = "BrailleForm"
    Me.ShowIcon = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Braille"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Azuki As Sgry.Azuki.WinForms.AzukiControl
  Friend WithEvents tyChangeFont As System.Windows.Forms.Button
End Class
