<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormStage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStage))
        Me.BtnQuestion = New System.Windows.Forms.Button()
        Me.BtnJudge = New System.Windows.Forms.Button()
        Me.TxtHistory = New System.Windows.Forms.TextBox()
        Me.LblLine = New System.Windows.Forms.Label()
        Me.LblProgress = New System.Windows.Forms.Label()
        Me.LblExBlankUp = New 小学２年算数.LabelEx()
        Me.LblExOnesPlaceUp = New 小学２年算数.LabelEx()
        Me.LblExBlankA = New 小学２年算数.LabelEx()
        Me.LblExBlankAns = New 小学２年算数.LabelEx()
        Me.LblExTensPlaceUp = New 小学２年算数.LabelEx()
        Me.LblExHundredsPlaceUp = New 小学２年算数.LabelEx()
        Me.LblExOnesPlaceAns = New 小学２年算数.LabelEx()
        Me.LblExTensPlaceAns = New 小学２年算数.LabelEx()
        Me.LblExHundredsPlaceAns = New 小学２年算数.LabelEx()
        Me.LblExSign = New 小学２年算数.LabelEx()
        Me.LblExOnesPlaceB = New 小学２年算数.LabelEx()
        Me.LblExTensPlaceB = New 小学２年算数.LabelEx()
        Me.LblExHundredsPlaceB = New 小学２年算数.LabelEx()
        Me.LblExOnesPlaceA = New 小学２年算数.LabelEx()
        Me.LblExTensPlaceA = New 小学２年算数.LabelEx()
        Me.LblExHundredsPlaceA = New 小学２年算数.LabelEx()
        Me.SuspendLayout()
        '
        'BtnQuestion
        '
        Me.BtnQuestion.Location = New System.Drawing.Point(25, 25)
        Me.BtnQuestion.Name = "BtnQuestion"
        Me.BtnQuestion.Size = New System.Drawing.Size(90, 33)
        Me.BtnQuestion.TabIndex = 0
        Me.BtnQuestion.Text = "もんだい"
        Me.BtnQuestion.UseVisualStyleBackColor = True
        '
        'BtnJudge
        '
        Me.BtnJudge.Location = New System.Drawing.Point(143, 25)
        Me.BtnJudge.Name = "BtnJudge"
        Me.BtnJudge.Size = New System.Drawing.Size(90, 33)
        Me.BtnJudge.TabIndex = 1
        Me.BtnJudge.Text = "答あわせ"
        Me.BtnJudge.UseVisualStyleBackColor = True
        '
        'TxtHistory
        '
        Me.TxtHistory.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtHistory.Location = New System.Drawing.Point(301, 69)
        Me.TxtHistory.Multiline = True
        Me.TxtHistory.Name = "TxtHistory"
        Me.TxtHistory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtHistory.Size = New System.Drawing.Size(148, 324)
        Me.TxtHistory.TabIndex = 99
        '
        'LblLine
        '
        Me.LblLine.BackColor = System.Drawing.SystemColors.ControlText
        Me.LblLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLine.Location = New System.Drawing.Point(240, 504)
        Me.LblLine.Name = "LblLine"
        Me.LblLine.Size = New System.Drawing.Size(211, 2)
        Me.LblLine.TabIndex = 16
        '
        'LblProgress
        '
        Me.LblProgress.AutoSize = True
        Me.LblProgress.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblProgress.Location = New System.Drawing.Point(320, 24)
        Me.LblProgress.Name = "LblProgress"
        Me.LblProgress.Size = New System.Drawing.Size(75, 18)
        Me.LblProgress.TabIndex = 100
        Me.LblProgress.Text = "LblProgress"
        '
        'LblExBlankUp
        '
        Me.LblExBlankUp.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExBlankUp.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExBlankUp.Location = New System.Drawing.Point(245, 274)
        Me.LblExBlankUp.Name = "LblExBlankUp"
        Me.LblExBlankUp.Size = New System.Drawing.Size(50, 50)
        Me.LblExBlankUp.TabIndex = 102
        Me.LblExBlankUp.Text = "BlankZ"
        '
        'LblExOnesPlaceUp
        '
        Me.LblExOnesPlaceUp.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExOnesPlaceUp.Location = New System.Drawing.Point(401, 273)
        Me.LblExOnesPlaceUp.Name = "LblExOnesPlaceUp"
        Me.LblExOnesPlaceUp.Size = New System.Drawing.Size(50, 50)
        Me.LblExOnesPlaceUp.TabIndex = 101
        Me.LblExOnesPlaceUp.Text = "Z3"
        '
        'LblExBlankA
        '
        Me.LblExBlankA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExBlankA.Location = New System.Drawing.Point(245, 326)
        Me.LblExBlankA.Name = "LblExBlankA"
        Me.LblExBlankA.Size = New System.Drawing.Size(50, 50)
        Me.LblExBlankA.TabIndex = 18
        Me.LblExBlankA.Text = "BlankA"
        '
        'LblExBlankAns
        '
        Me.LblExBlankAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExBlankAns.Location = New System.Drawing.Point(240, 426)
        Me.LblExBlankAns.Name = "LblExBlankAns"
        Me.LblExBlankAns.Size = New System.Drawing.Size(50, 50)
        Me.LblExBlankAns.TabIndex = 17
        Me.LblExBlankAns.Text = "BlankAns"
        '
        'LblExTensPlaceUp
        '
        Me.LblExTensPlaceUp.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExTensPlaceUp.Location = New System.Drawing.Point(349, 274)
        Me.LblExTensPlaceUp.Name = "LblExTensPlaceUp"
        Me.LblExTensPlaceUp.Size = New System.Drawing.Size(50, 50)
        Me.LblExTensPlaceUp.TabIndex = 15
        Me.LblExTensPlaceUp.Text = "Z2"
        '
        'LblExHundredsPlaceUp
        '
        Me.LblExHundredsPlaceUp.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExHundredsPlaceUp.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExHundredsPlaceUp.Location = New System.Drawing.Point(296, 274)
        Me.LblExHundredsPlaceUp.Name = "LblExHundredsPlaceUp"
        Me.LblExHundredsPlaceUp.Size = New System.Drawing.Size(50, 50)
        Me.LblExHundredsPlaceUp.TabIndex = 14
        Me.LblExHundredsPlaceUp.Text = "Z1"
        '
        'LblExOnesPlaceAns
        '
        Me.LblExOnesPlaceAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExOnesPlaceAns.Location = New System.Drawing.Point(401, 426)
        Me.LblExOnesPlaceAns.Name = "LblExOnesPlaceAns"
        Me.LblExOnesPlaceAns.Size = New System.Drawing.Size(50, 50)
        Me.LblExOnesPlaceAns.TabIndex = 13
        Me.LblExOnesPlaceAns.Text = "C3"
        '
        'LblExTensPlaceAns
        '
        Me.LblExTensPlaceAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExTensPlaceAns.Location = New System.Drawing.Point(349, 425)
        Me.LblExTensPlaceAns.Name = "LblExTensPlaceAns"
        Me.LblExTensPlaceAns.Size = New System.Drawing.Size(50, 50)
        Me.LblExTensPlaceAns.TabIndex = 12
        Me.LblExTensPlaceAns.Text = "C2"
        '
        'LblExHundredsPlaceAns
        '
        Me.LblExHundredsPlaceAns.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExHundredsPlaceAns.Location = New System.Drawing.Point(296, 426)
        Me.LblExHundredsPlaceAns.Name = "LblExHundredsPlaceAns"
        Me.LblExHundredsPlaceAns.Size = New System.Drawing.Size(50, 50)
        Me.LblExHundredsPlaceAns.TabIndex = 11
        Me.LblExHundredsPlaceAns.Text = "C1"
        '
        'LblExSign
        '
        Me.LblExSign.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExSign.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExSign.Location = New System.Drawing.Point(245, 374)
        Me.LblExSign.Name = "LblExSign"
        Me.LblExSign.Size = New System.Drawing.Size(50, 50)
        Me.LblExSign.TabIndex = 9
        Me.LblExSign.Text = "＋"
        Me.LblExSign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblExOnesPlaceB
        '
        Me.LblExOnesPlaceB.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExOnesPlaceB.Location = New System.Drawing.Point(401, 376)
        Me.LblExOnesPlaceB.Name = "LblExOnesPlaceB"
        Me.LblExOnesPlaceB.Size = New System.Drawing.Size(50, 50)
        Me.LblExOnesPlaceB.TabIndex = 8
        Me.LblExOnesPlaceB.Text = "B3"
        '
        'LblExTensPlaceB
        '
        Me.LblExTensPlaceB.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExTensPlaceB.Location = New System.Drawing.Point(349, 374)
        Me.LblExTensPlaceB.Name = "LblExTensPlaceB"
        Me.LblExTensPlaceB.Size = New System.Drawing.Size(50, 50)
        Me.LblExTensPlaceB.TabIndex = 7
        Me.LblExTensPlaceB.Text = "B2"
        '
        'LblExHundredsPlaceB
        '
        Me.LblExHundredsPlaceB.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExHundredsPlaceB.Location = New System.Drawing.Point(297, 376)
        Me.LblExHundredsPlaceB.Name = "LblExHundredsPlaceB"
        Me.LblExHundredsPlaceB.Size = New System.Drawing.Size(50, 50)
        Me.LblExHundredsPlaceB.TabIndex = 6
        Me.LblExHundredsPlaceB.Text = "B1"
        '
        'LblExOnesPlaceA
        '
        Me.LblExOnesPlaceA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExOnesPlaceA.Location = New System.Drawing.Point(401, 324)
        Me.LblExOnesPlaceA.Name = "LblExOnesPlaceA"
        Me.LblExOnesPlaceA.Size = New System.Drawing.Size(50, 50)
        Me.LblExOnesPlaceA.TabIndex = 5
        Me.LblExOnesPlaceA.Text = "A3"
        '
        'LblExTensPlaceA
        '
        Me.LblExTensPlaceA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExTensPlaceA.Location = New System.Drawing.Point(349, 326)
        Me.LblExTensPlaceA.Name = "LblExTensPlaceA"
        Me.LblExTensPlaceA.Size = New System.Drawing.Size(50, 50)
        Me.LblExTensPlaceA.TabIndex = 4
        Me.LblExTensPlaceA.Text = "A2"
        '
        'LblExHundredsPlaceA
        '
        Me.LblExHundredsPlaceA.CustomBorderColor = System.Drawing.Color.DodgerBlue
        Me.LblExHundredsPlaceA.Location = New System.Drawing.Point(297, 326)
        Me.LblExHundredsPlaceA.Name = "LblExHundredsPlaceA"
        Me.LblExHundredsPlaceA.Size = New System.Drawing.Size(50, 50)
        Me.LblExHundredsPlaceA.TabIndex = 3
        Me.LblExHundredsPlaceA.Text = "A1"
        '
        'FormStage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(473, 522)
        Me.Controls.Add(Me.LblExBlankUp)
        Me.Controls.Add(Me.LblExOnesPlaceUp)
        Me.Controls.Add(Me.LblProgress)
        Me.Controls.Add(Me.LblExBlankA)
        Me.Controls.Add(Me.LblLine)
        Me.Controls.Add(Me.LblExTensPlaceUp)
        Me.Controls.Add(Me.LblExHundredsPlaceUp)
        Me.Controls.Add(Me.LblExOnesPlaceAns)
        Me.Controls.Add(Me.LblExTensPlaceAns)
        Me.Controls.Add(Me.LblExHundredsPlaceAns)
        Me.Controls.Add(Me.LblExSign)
        Me.Controls.Add(Me.LblExOnesPlaceB)
        Me.Controls.Add(Me.LblExTensPlaceB)
        Me.Controls.Add(Me.LblExHundredsPlaceB)
        Me.Controls.Add(Me.LblExOnesPlaceA)
        Me.Controls.Add(Me.LblExTensPlaceA)
        Me.Controls.Add(Me.LblExHundredsPlaceA)
        Me.Controls.Add(Me.TxtHistory)
        Me.Controls.Add(Me.BtnJudge)
        Me.Controls.Add(Me.BtnQuestion)
        Me.Controls.Add(Me.LblExBlankAns)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "FormStage"
        Me.Text = "FormStage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnQuestion As Button
    Friend WithEvents BtnJudge As Button
    Friend WithEvents TxtHistory As TextBox
    Friend WithEvents LblExHundredsPlaceA As LabelEx
    Friend WithEvents LblExTensPlaceA As LabelEx
    Friend WithEvents LblExOnesPlaceA As LabelEx
    Friend WithEvents LblExHundredsPlaceB As LabelEx
    Friend WithEvents LblExTensPlaceB As LabelEx
    Friend WithEvents LblExOnesPlaceB As LabelEx
    Friend WithEvents LblExSign As LabelEx
    Friend WithEvents LblExHundredsPlaceAns As LabelEx
    Friend WithEvents LblExTensPlaceAns As LabelEx
    Friend WithEvents LblExOnesPlaceAns As LabelEx
    Friend WithEvents LblExHundredsPlaceUp As LabelEx
    Friend WithEvents LblExTensPlaceUp As LabelEx
    Friend WithEvents LblLine As Label
    Friend WithEvents LblExBlankAns As LabelEx
    Friend WithEvents LblExBlankA As LabelEx
    Friend WithEvents LblProgress As Label
    Friend WithEvents LblExOnesPlaceUp As LabelEx
    Friend WithEvents LblExBlankUp As LabelEx
End Class
