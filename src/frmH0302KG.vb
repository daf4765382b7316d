' Designer-side half of a Windows Forms form: it declares labels, a GrapeCity MultiRow grid with
' its template, detail control and header, plus private state for errors, the update key, XML
' definitions, connection state, bound data, the old tax rate and a double-run guard. Dispose
' releases the component container, then the base form.
Imports System.Drawing.Text
Imports GrapeCity.Win.MultiRow
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmH0302KG
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPanel As System.Windows.Forms.Label
    Friend WithEvents mrsMeisai As GrapeCity.Win.MultiRow.GcMultiRow
    Friend WithEvents Template_H0302KG1 As Template_H0302KG
    Friend WithEvents DetailControl1 As DetailControl
    Friend WithEvents DetailHeader1 As DetailHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts with a backslash, so the string holds a path fragment rather than a full path.
    ''' </summary>
    Private Const C_FILE_MyXML As String = "\INI\H0302KG_仕入入力.xml"

    '----- イベント処理リアルタイム制御用変数 -----
    Private mblnERR_On As Boolean             ' エラー発生時に値をセットする(ロード処理で判定)
    Private mblnFlgUpKey As Boolean           ' 更新キー種類 ※T08_履歴による

    '-----  XMLサポート用 -----
    Private mXml画面定義 As XmlData

    '伝票データの二重取得による二重更新のチェック用
    ''' <summary>
    ''' Until set, this holds ConnectionState.Closed, the enum's zero value.
    ''' </summary>
    Private mIniCnnState As System.Data.ConnectionState

    Private _DataSource As DataTable      'マルチロウ対象データ（属性にデータバインディングや初期表示データの指定時にも利用）

    Private mdecOldTax As Decimal         '消費税変更前税率

    Private mblnAction実行 As Boolean     '二重処理禁止フラグ

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on explicit disposal, never from a finalizer, and only when a
        ' container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
