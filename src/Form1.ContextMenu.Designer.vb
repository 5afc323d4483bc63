Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーワード１ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーワード2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーワード3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 括弧位置を表示しないToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents 括弧内の文字をで示すToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 括弧の位置表示だけするToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents そのまま表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents データ整理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents カラー条文ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 倉庫に入れるToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 倉庫から出すToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通達データToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 倉庫に入れるToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 倉庫から出すToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通常のメニュー表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コンテキストメニューToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オリジナルを使うToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents カラー法令選択ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 法令キーワード検索表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 法令の選択ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 検索結果表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 配色ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ブルー系ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グリーン系ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents イエロー系ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ピンク系ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ダーク系ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ホワイト系ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ブラック系ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PerformanceCounter1 As System.Diagnostics.PerformanceCounter
    Friend WithEvents 条文調理師ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 最大化ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
