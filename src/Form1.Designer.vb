<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.閉じるCTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.成績RTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.今までの成績RTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.成績のクリアCTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.操作説明MTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ATSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.成績RTSMI, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(603, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.閉じるCTSMI})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(67, 19)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '閉じるCTSMI
        '
        Me.閉じるCTSMI.Name = "閉じるCTSMI"
        Me.閉じるCTSMI.Size = New System.Drawing.Size(119, 22)
        Me.閉じるCTSMI.Text = "閉じる(&C)"
        '
        '成績RTSMI
        '
        Me.成績RTSMI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.今までの成績RTSMI, Me.成績のクリアCTSMI})
        Me.成績RTSMI.Name = "成績RTSMI"
        Me.成績RTSMI.Size = New System.Drawing.Size(58, 19)
        Me.成績RTSMI.Text = "成績(&R)"
        '
        '今までの成績RTSMI
        '
        Me.今までの成績RTSMI.Name = "今までの成績RTSMI"
        Me.今までの成績RTSMI.Size = New System.Drawing.Size(154, 22)
        Me.今までの成績RTSMI.Text = "今までの成績(&R)"
        '
        '成績のクリアCTSMI
        '
        Me.成績のクリアCTSMI.Name = "成績のクリアCTSMI"
        Me.成績のクリアCTSMI.Size = New System.Drawing.Size(154, 22)
        Me.成績のクリアCTSMI.Text = "成績のクリア(&C)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.操作説明MTSMI, Me.バージョン情報ATSMI})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(65, 19)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        '操作説明MTSMI
        '
        Me.操作説明MTSMI.Name = "操作説明MTSMI"
        Me.操作説明MTSMI.Size = New System.Drawing.Size(158, 22)
        Me.操作説明MTSMI.Text = "操作説明(&M)"
        '
        'バージョン情報ATSMI
        '
        Me.バージョン情報ATSMI.Name = "バージョン情報ATSMI"
        Me.バージョン情報ATSMI.Size = New System.Drawing.Size(158, 22)
        Me.バージョン情報ATSMI.Text = "バージョン情報(&A)"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 523)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Form1"
        Me.Text = "小学２年算数"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 閉じるCTSMI As ToolStripMenuItem
    Friend WithEvents 成績RTSMI As ToolStripMenuItem
    Friend WithEvents 今までの成績RTSMI As ToolStripMenuItem
    Friend WithEvents 成績のクリアCTSMI As ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 操作説明MTSMI As ToolStripMenuItem
    Friend WithEvents バージョン情報ATSMI As ToolStripMenuItem

End Class
