' Declares the main window as a Windows Forms form, together with the control references and the
' state fields the form's code reads and writes. The controls are declared WithEvents, so handlers
' can attach to them through Handles clauses instead of AddHandler. The other fields are plain
' instance variables, so they keep their values for as long as the form instance exists. They
' cover data and HTML paths, search conditions, window size and state, colour timing, node data
' and version values. No methods are declared here.
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Web.HttpUtility
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are not controls so they can be disposed together; it stays Nothing
    ''' until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls directly, not only this
    ''' form.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' VB accepts Unicode letters in identifiers, so these names are valid as written; any Handles
    ''' clause or reference must spell them exactly.
    ''' </summary>
    Friend WithEvents スタイルの変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 括弧内カッコの非表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 括弧内非表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全て表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes a field Private; String fields start as Nothing rather than an
    ''' empty string, so checks with String.IsNullOrEmpty cover both cases.
    ''' </summary>
    Dim DataPath As String          'データファイルのパス
    Dim FName As String             'データファイル名
    ''' <summary>
    ''' Public, so other forms and classes can read or set it through a form reference.
    ''' </summary>
    Public Hourei As String        '法令名
    Dim TName As String             '通達ファイル名
    Dim Mokuji As String            '目次ファイル
    Dim MokujiPath As String        '目次パス
    Dim HTMPath As String           'HTMLファイルパス
    Dim HType As Boolean            '検索方法(True:全文検索 False:法令キーワード検索)
    Dim KW1 As String               'キーワード条件１
    Dim KW2 As String               'キーワード条件２
    Dim KW3 As String               'キーワード条件３
    ''' <summary>
    ''' Typed As Object, so member calls on it are late-bound and resolved at run time, which needs
    ''' Option Strict Off.
    ''' </summary>
    Dim WS As Object                'ウィンドウサイズ
    Dim FormWSize As Integer        'フォームの幅サイズ
    Dim FormHSize As Integer        'フォームの高さサイズ
    Dim SearchMode As Boolean       '検索モード　Ctrl+F,Ctrl+B関係
    Dim SearchWord As String        '検索文字
    Dim KWF As Integer              'キーワード検索ウィンドウの表示•非表示
    Dim WState As Byte              '0:通常ウィンドウ状態　1:最大化 2:最小化
    ''' <summary>
    ''' Date fields default to Date.MinValue until assigned, so a comparison made before the first
    ''' assignment sees the earliest possible time.
    ''' </summary>
    Dim ColorSTime As Date          'カラー何秒前を保持する
    Dim ColorETime As Date          'カラー何秒後を保持する

    Dim F2Name As String            '目次ファイルの名前
    ''' <summary>
    ''' Declared without bounds, so St is Nothing until ReDim gives it a size, and UBound or a loop
    ''' over it fails before then. N is a separate count, so a loop bounded by N depends on N and
    ''' the array size being updated together.
    ''' </summary>
    Dim St() As NodeData            '構造体
    Dim N As Integer                '件数
    Dim F1Name As String            'データファイル名
    Dim ChrSize As Byte '文字サイズ倍率
    Dim Koshin As Byte              '更新データをチェックするか？ 1:する 0:しない
    ''' <summary>
    ''' Keeping a numeric value beside each version string allows a comparison with &lt; or &gt;,
    ''' whereas a string comparison ranks "10" below "9".
    ''' </summary>
    Dim strVersion As String    '現在のバージョン
    Dim ValVersion As Double    '現在のバージョンから計算した数値
    Dim strNewVersion As String     '最新のバージョン
    Dim ValNewVersion As Double '最新のバージョンから計算した数

    ''' <summary>
    ''' BMName and PrintTempPath are Public and can be set from outside the form, while BMPath
    ''' between them stays private to the class.
    ''' </summary>
    Public BMName As String
    Dim BMPath As String
    Public PrintTempPath As String
End Class
