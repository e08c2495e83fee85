<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSoftwareKey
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Btn7 = New System.Windows.Forms.Button()
        Me.Btn8 = New System.Windows.Forms.Button()
        Me.Btn9 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Btn5 = New System.Windows.Forms.Button()
        Me.Btn6 = New System.Windows.Forms.Button()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn0 = New System.Windows.Forms.Button()
        Me.BtnBackSlash = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn7
        '
        Me.Btn7.Location = New System.Drawing.Point(12, 12)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(56, 44)
        Me.Btn7.TabIndex = 0
        Me.Btn7.Text = "7"
        Me.Btn7.UseVisualStyleBackColor = True
        '
        'Btn8
        '
        Me.Btn8.Location = New System.Drawing.Point(74, 12)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(56, 44)
        Me.Btn8.TabIndex = 1
        Me.Btn8.Text = "8"
        Me.Btn8.UseVisualStyleBackColor = True
        '
        'Btn9
        '
        Me.Btn9.Location = New System.Drawing.Point(136, 12)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(56, 44)
        Me.Btn9.TabIndex = 2
        Me.Btn9.Text = "9"
        Me.Btn9.UseVisualStyleBackColor = True
        '
        'Btn4
        '
        Me.Btn4.Location = New System.Drawing.Point(12, 62)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(56, 44)
        Me.Btn4.TabIndex = 3
        Me.Btn4.Text = "4"
        Me.Btn4.UseVisualStyleBackColor = True
        '
        'Btn5
        '
        Me.Btn5.Location = New System.Drawing.Point(74, 62)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(56, 44)
        Me.Btn5.TabIndex = 4
        Me.Btn5.Text = "5"
        Me.Btn5.UseVisualStyleBackColor = True
        '
        'Btn6
        '
        Me.Btn6.Location = New System.Drawing.Point(136, 62)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(56, 44)
        Me.Btn6.TabIndex = 5
        Me.Btn6.Text = "6"
        Me.Btn6.UseVisualStyleBackColor = True
        '
        'Btn1
        '
        Me.Btn1.Location = New System.Drawing.Point(12, 112)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(56, 44)
        Me.Btn1.TabIndex = 6
        Me.Btn1.Text = "1"
        Me.Btn1.UseVisualStyleBackColor = True
        '
        'Btn2
        '
        Me.Btn2.Location = New System.Drawing.Point(74, 112)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(56, 44)
        Me.Btn2.TabIndex = 7
        Me.Btn2.Text = "2"
        Me.Btn2.UseVisualStyleBackColor = True
        '
        'Btn3
        '
        Me.Btn3.Location = New System.Drawing.Point(136, 112)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(56, 44)
        Me.Btn3.TabIndex = 8
        Me.Btn3.Text = "3"
        Me.Btn3.UseVisualStyleBackColor = True
        '
        'Btn0
        '
        Me.Btn0.Location = New System.Drawing.Point(12, 162)
        Me.Btn0.Name = "Btn0"
        Me.Btn0.Size = New System.Drawing.Size(56, 44)
        Me.Btn0.TabIndex = 9
        Me.Btn0.Text = "0"
        Me.Btn0.UseVisualStyleBackColor = True
        '
        'BtnBackSlash
        '
        Me.BtnBackSlash.Location = New System.Drawing.Point(74, 162)
        Me.BtnBackSlash.Name = "BtnBackSlash"
        Me.BtnBackSlash.Size = New System.Drawing.Size(56, 44)
        Me.BtnBackSlash.TabIndex = 10
        Me.BtnBackSlash.Text = "＼"
        Me.BtnBackSlash.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(136, 162)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(56, 44)
        Me.BtnClose.TabIndex = 11
        Me.BtnClose.Text = "とじる"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'FormSoftwareKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(204, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnBackSlash)
        Me.Controls.Add(Me.Btn0)
        Me.Controls.Add(Me.Btn3)
        Me.Controls.Add(Me.Btn2)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.Btn6)
        Me.Controls.Add(Me.Btn5)
        Me.Controls.Add(Me.Btn4)
        Me.Controls.Add(Me.Btn9)
        Me.Controls.Add(Me.Btn8)
        Me.Controls.Add(Me.Btn7)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormSoftwareKey"
        Me.ShowInTaskbar = False
        Me.Text = "すうじ"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn7 As System.Windows.Forms.Button
    Friend WithEvents Btn8 As System.Windows.Forms.Button
    Friend WithEvents Btn9 As System.Windows.Forms.Button
    Friend WithEvents Btn4 As System.Windows.Forms.Button
    Friend WithEvents Btn5 As System.Windows.Forms.Button
    Friend WithEvents Btn6 As System.Windows.Forms.Button
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Friend WithEvents Btn3 As System.Windows.Forms.Button
    Friend WithEvents Btn0 As System.Windows.Forms.Button
    Friend WithEvents BtnBackSlash As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
