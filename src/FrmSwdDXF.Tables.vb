' Holds the form's setup and disposal plus its form-level state: string buffers sized for DXF
' HEADER, TABLES, BLOCKS and ENTITY text, per-slot layer, line type, color and width settings,
' text sizes, and paired X/Y coordinate arrays.
Partial Public Class FrmSwdDXF


#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化のため、InitializeComponent() 呼び出しの後で
        '追加の初期化を追加します。

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Windows フォーム デザイナで必要です。

#End Region

    Dim dxfColor(10) As String
    Dim LTypeTxt(5) As String
    Dim LTypeName(5) As String

    ''' <summary>
    ''' A VB bound of 10 gives 11 slots, indexes 0 to 10.
    ''' </summary>
    Dim dxfLayer(10) As String      'レイヤー
    Dim dxfLType(10) As Short       '線種
    Dim dxfLineCol(10) As Short     '線の色
    Dim dxfWidth(10) As Single      '線の太さ
    Dim Header0(200) As String      'HEADER
    Dim Tables0(1000) As String     'TABLES
    Dim Tables1(100) As String      'TABLES
    Dim Tables2(1000) As String     'TABLES
    Dim Blocks0(10) As String       'BLOCKS
    Dim Entity0(100) As String      'ENTITY
    Dim Entity9(10) As String       'ENTITY

    Dim Tbls(10) As Short           '変化点
    Dim Etty(10) As Short

    Dim dxMojiSz(6) As Single       '文字の大きさ

    ''' <summary>
    ''' dxX and dxY are parallel, 1001 elements each.
    ''' </summary>
    Dim dxX(1000) As Single
    Dim dxY(1000) As Single
    Dim dxfLinePat(4) As String     '線種の設定2010/09/13
End Class
