' On refresh, clears each tab window's data dictionaries, then, only in the BELS申請 operation mode,
' loads it from the active document's template design dictionary, and refreshes its mask in every
' mode. On store, each tab saves back into that same dictionary, again only in that mode.
' Base-class processing runs first in both.
Namespace WELDATIA
''' <summary>
''' メニュー格納テキスト記入ページクラス
''' </summary>
Partial Public Class DesignContentWorkPage
    Inherits AutoGenerateWorkPageBase

#Region "コンストラクタ"
    ''' <summary>
    ''' デフォルトコンストラクタ
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="root">ルート</param>
    ''' <param name="workpageKeyValue">ワークページキー値</param>
    Public Sub New(root As Root, workpageKeyValue As WorkPageKeys)

        MyBase.New(root, workpageKeyValue)

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
#End Region

#Region "データ操作メソッド"
#Region "表示更新"
    ''' <summary>
    ''' ページ表示更新処理
    ''' </summary>
    Public Overrides Sub RefreshPage()

        ' 基底処理呼出
        MyBase.RefreshPage()

        ' ワークページ表示モード
        For Each _t As TabInformation In TabInformations

            ' ワークウィンドウ内のIDBDictionaryクリア
            _t.WorkPageWindow.DataDictionaries.Clear()

            ' Other modes load nothing, so windows stay with cleared dictionaries while their
            ' masks still refresh.
            Select Case _Root.MainWindow.OperationMode
                Case MainWindow.OperationModeKeys.BELS申請

                    ' BELS申請のとき
                    _t.WorkPageWindow.LoadData(_Root.ActiveDocument.TemplateDesign.DataDictionary)

            End Select

            ' マスク更新
            _t.WorkPageWindow.RefreshMask()

        Next

    End Sub

#End Region

#Region "保存"
    ''' <summary>
    ''' ページ保存処理
    ''' </summary>
    Public Overrides Sub StorePage()

        ' Base storing completes before any tab writes into the shared template design dictionary.
        MyBase.StorePage()

        ' ワークページ表示モード
        For Each _t As TabInformation In TabInformations
            ' Outside BELS申請 mode, these tabs save nothing.
            Select Case _Root.MainWindow.OperationMode
                Case MainWindow.OperationModeKeys.BELS申請

                    ' BELS申請の時
                    _t.WorkPageWindow.SaveData(_Root.ActiveDocument.TemplateDesign.DataDictionary)

            End Select
        Next
    End Sub
#End Region
#End Region

End Class
End Namespace
