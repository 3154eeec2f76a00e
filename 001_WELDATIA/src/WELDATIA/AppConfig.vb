' Keeps the application's settings in one ConfigFile named Program.config inside the folder given
' to the constructor. Each setting is a property or method that pairs a ConfigFile read, which
' carries a default, with a matching write. The nested name classes supply the folder (Key) and
' the value or attribute names, so those constants fix where each setting sits in the file.
' Per-form data such as window bounds and free-form values go under a key made by prefixing the
' form or config key name with the ControlConfigs key, which lets ClearControlConfigs drop all of
' them in one call. Temporary-file records are saved right after each add or remove, while other
' changes are saved by Dispose, so the expected order is to construct, read or write settings,
' then Dispose once.
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Belsara.Utilitys
Imports Belsara.BaseCollections

Namespace WELDATIA
    ''' <summary>
    ''' 設定ファイルの読み書き
    ''' </summary>
    ''' <remarks></remarks>
    Public Class AppConfig
        Implements IDisposable


#Region " 区画変数 "

        ''' <summary>コンフィグファイル</summary>
        Protected _configFile As ConfigFile = Nothing
        ''' <summary>メニュースプリッタ1ペインサイズデフォルト</summary>
        Protected _menuSplitterPaneWidth As Int32 = 216

    
#End Region

#Region " 区画定数 "

        ''' <summary>コンフィグファイル名</summary>
        Protected Shared ReadOnly _configFileName As String = "Program.config"

        ''' <summary>外観設定フォルダ名</summary>
        Protected Shared ReadOnly _controlConfigsKeyName As String = "ControlConfigs"


#End Region

#Region " ファイルアクセス順投影名定数 "

        ''' <summary>ファイルアクセス順投影名定数</summary>
        Public Class FileAccessHistryNames
            ''' <summary>ファイルアクセス順投影フォルダ名</summary>
            Public Shared ReadOnly Key As String = "DocumentFileAccessHistrys"
            ''' <summary>ファイルアクセス順投影値名</summary>
            Public Shared ReadOnly BaseValue As String = "Item"
        End Class

#End Region

#Region " 一時ファイル情報定数 "

        ''' <summary>一時ファイル情報定数</summary>
        Public Class TemporaryFileInfoNames
            ''' <summary>一時ファイル情報フォルダ名</summary>
            Public Shared ReadOnly Key As String = "TemporaryFiles"
            ''' <summary>一時ファイル値名</summary>
            Public Shared ReadOnly Item As String = "Item"
            ''' <summary>一時ファイル属性名</summary>
            Public Shared ReadOnly Path As String = "Path"
            ''' <summary>一時ファイル属性名</summary>
            Public Shared ReadOnly Type As String = "Type"
        End Class

#End Region

#Region " 一般オプション名定数 "

        ''' <summary>一般オプション名定数</summary>
        Protected NotInheritable Class GeneralOptionNames
            ''' <summary>コンフィグレーション適用バージョン値名</summary>
            Public Shared ReadOnly ConfigVersion As String = "ConfigVersion"
            ''' <summary>一般オプションフォルダ名</summary>
            Public Shared ReadOnly Key As String = "GeneralOption"
            ''' <summary>カレントフォルダパス値名</summary>
            Public Shared ReadOnly CurrentFolderPathValue As String = "CurrentFolderPath"
            ''' <summary>Excel出力ファイル名に加える文字列</summary>
            Public Shared ReadOnly OutputExcelFileNameAddTextValue As String = "OutputExcelFileNameAddText"
            ''' <summary>コントロールコンフィグ保存値値名</summary>
            Public Shared ReadOnly ControlConfigSaveValue As String = "ControlConfigSave"
            ''' <summary>建築物エネルギー消費性能誘導基準印刷簡易出力値名</summary>
            Public Shared ReadOnly PointTableBuildingTreatmentOutlineSimple As String = "PointTableBuildingTreatmentOutlineSimple"
            ''' <summary>建築物エネルギー消費性能誘導基準印刷簡易出力値名</summary>
            Public Shared ReadOnly PointTableBuildingTotalPageSimple As String = "PointTableBuildingTotalPageSimple"
            ''' <summary>照明設備計画印刷簡易出力値名</summary>
            Public Shared ReadOnly PointTableLightingTotalPageSimple As String = "PointTableLightingTotalPageSimple"
            ''' <summary>起動時の更新確認時駆動チェック</summary>
            Public Shared ReadOnly StartingUpdateChecked As String = "StartingUpdateChecked"
            ''' <summary>建築物エネルギー消費性能誘導基準に用いる標準的な値印刷</summary>
            Public Shared ReadOnly Document3StandardValuePrint As String = "Document3StandardValuePrint"
            ''' <summary>浮動グループダイアグラムフォーム</summary>
            Public Shared ReadOnly FloatGroupDiagramForm As String = "FloatGroupDiagramForm"
            ''' <summary>改修時数値減算値</summary>
            Public Shared ReadOnly RenewalDecreaseValue As String = "RenewalDecreaseValue"
            ''' <summary>照明環境設定時数値減算値</summary>
            Public Shared ReadOnly LightEnvironmentDecreaseValue As String = "LightEnvironmentDecreaseValue"
            ''' <summary>メニュー幅サイズ</summary>
            Public Shared ReadOnly MenuSplitterPaneWidth As String = "MenuSplitterPaneWidth"
            ''' <summary>ダイアグラム幅サイズ</summary>
            Public Shared ReadOnly DiagramSplitterPaneWidth As String = "DiagramSplitterPaneWidth"
            ''' <summary>Excelファイル出力後のフォルダ展開</summary>
            Public Shared ReadOnly ExcelExportOpenFolder As String = "ExcelExportOpenFolder"
            ''' <summary>現在の設定ExcelでのZoom自動設定値名</summary>
            Public Shared ReadOnly ExcelAutoZoom As String = "ExcelAutoZoom"
            ''' <summary>Excelオブジェクト全てに関わるZoom修正率値名</summary>
            Public Shared ReadOnly ExcelZoomRevisionValue As String = "ExcelZoomRevisionValue"
            ''' <summary>企業別共通情報ファイルのパス名</summary>
            Public Shared ReadOnly CommonFilePathValue As String = "CommonFilePath"
            ''' <summary>認定番号ファイルのパス名</summary>
            Public Shared ReadOnly AuthorizedNumberFilePathValue As String = "AuthorizedNumber"
            ''' <summary>外字フォントファイル</summary>
            Public Shared ReadOnly ExternalCharacterFontFileNameValue As String = "ExternalCharacterFontFile"
            ''' <summary>システムデフォルトの外字フォントファイルを使用するフラグ</summary>
            Public Shared ReadOnly UseSystemDefaultExternalCharacterFontFile As String = "UseSystemDefaultExternalCharacterFontFile"
            ''' <summary>登録機関名</summary>
            Public Shared ReadOnly EvaluationOrganizationNameValue As String = "EvaluationOrganizationName"
            ''' <summary>登録者名</summary>
            Public Shared ReadOnly PersonNameValue As String = "PersonName"

            ''' <summary>コンストラクタ</summary>
            Private Sub New()
            End Sub
        End Class

#End Region

#Region " 印刷設定オプション名定数 "

        ''' <summary>印刷設定オプション名定数</summary>
        Public Class PrintSettingOptionNames
            ''' <summary>印刷設定フォルダ名</summary>
            Public Shared ReadOnly Key As String = "PrintSettings"
            ''' <summary>埋め込みパターン値名</summary>
            Public Shared ReadOnly FillHatchPattern As String = "FillHatchPattern"
            ''' <summary>ページ番号付与値名</summary>
            Public Shared ReadOnly PrintPageNumber As String = "PrintPageNumber"
            ''' <summary>印刷用フォント名値名</summary>
            Public Shared ReadOnly PrintFontName As String = "PrintFontName"

            ''' <summary>左マージン</summary>
            Public Shared ReadOnly MarginLeft As String = "MarginLeft"

            ''' <summary>上マージン</summary>
            Public Shared ReadOnly MarginTop As String = "MarginTop"

            ''' <summary>右マージン</summary>
            Public Shared ReadOnly MarginRight As String = "MarginRight"

            ''' <summary>下マージン</summary>
            Public Shared ReadOnly MarginBottom As String = "MarginBottom"
        End Class

#End Region

#Region " 環境設定オプション名定数 "

        ''' <summary>環境設定オプション名定数</summary>
        Public Class DrawingEditerOptionNames
            ''' <summary>環境設定フォルダ名</summary>
            Public Shared ReadOnly Key As String = "DrawingEditerOption"
            ''' <summary>マウスホイールによるズーム率値名</summary>
            Public Shared ReadOnly MouseWheelZoomRate As String = "MouseWheelZoomRate"
            ''' <summary>選択図形の視認オブジェクト属性値名</summary>
            Public Shared ReadOnly SelectShapeVisibleType As String = "SelectShapeVisibleType"
        End Class

#End Region

#Region " 環境色設定名定数 "

        ''' <summary>色設定名定数</summary>
        Public Class EnvironmentColorNames
            ''' <summary>環境色設定フォルダ名</summary>
            Public Shared ReadOnly Key As String = "EnvironmentColors"
            ''' <summary>使われないリストグリッドのセルの背景色値名</summary>
            Public Shared ReadOnly NotEnabledCellBackColorValue As String = "NotEnabledCellBackColor"
            ''' <summary>値が変更されたセルの背景色値名</summary>
            Public Shared ReadOnly ChangedCellBackColorValue As String = "ChangedCellBackColor"

            ''' <summary>エディタ 背景色値名</summary>
            Public Shared ReadOnly DrawingBackgroundColorValue As String = "DrawingBackgroundColor"
            ''' <summary>エディタ 用紙色値名</summary>
            Public Shared ReadOnly DrawingPaperColorValue As String = "DrawingPaperColor"
            ''' <summary>エディタ 用紙枠色値名</summary>
            Public Shared ReadOnly DrawingPaperBorderColorValue As String = "DrawingPaperBorderColor"
            ''' <summary>エディタ 用紙ヘッダー色値名</summary>
            Public Shared ReadOnly DrawingPaperHeaderColorValue As String = "DrawingPaperHeaderColor"

            '''<summary>エディタ 背景レイヤー色値名</summary>
            Public Shared ReadOnly DrawingBackgroundLayerColorValue As String = "DrawingBackgroundLayerColor"

            '''<summary>エディタ 参照レイヤー色値名</summary>
            Public Shared ReadOnly DrawingReferenceViewLayerColorValue As String = "DrawingReferenceViewLayerColor"
        End Class

#End Region

#Region " 登録情報名定数 "

        ''' <summary>登録情報名定数</summary>
        Public Class RegistryNames
            ''' <summary>登録情報フォルダ名</summary>
            Public Shared ReadOnly Key As String = "Registry"
            ''' <summary>システムデータファイルの日付時刻</summary>
            Public Shared ReadOnly SystemDataFileDateTime As String = "SystemDataFileDateTime"
            ''' <summary>書き込みたバージョン</summary>
            Public Shared ReadOnly WritedAppVersion As String = "WritedAppVersion"
            ''' <summary>ライセンスマネージャのサーバのアドレス</summary>
            Public Shared ReadOnly LicenseManagerServerAddress As String = "LicenseManagerServerAddress"
        End Class

#End Region

#Region " カスタムカラー設定名定数 "

        ''' <summary>カスタムカラー設定名定数</summary>
        Public Class CustomColorNames
            ''' <summary>カスタムカラー設定フォルダ名</summary>
            Public Shared ReadOnly Key As String = "CustomColors"
            ''' <summary>カスタムカラー項目値名</summary>
            Public Shared ReadOnly Item As String = "Item"
        End Class

#End Region

#Region " フォーム位置情報設定名定数 "

        ''' <summary>フォーム位置情報設定名定数</summary>
        Public Class FormBoundNames
            ''' <summary>フォーム位置情報設定フォルダ名</summary>
            Public Shared ReadOnly Key As String = "FormBounds"
            ''' <summary>フォームX座標値名</summary>
            Public Shared ReadOnly XValue As String = "X"
            ''' <summary>フォームY座標値名</summary>
            Public Shared ReadOnly YValue As String = "Y"
            ''' <summary>フォーム幅値名</summary>
            Public Shared ReadOnly WidthValue As String = "Width"
            ''' <summary>フォーム高さ値名</summary>
            Public Shared ReadOnly HeightValue As String = "Height"
            ''' <summary>ウィンドウ状態値名</summary>
            Public Shared ReadOnly WindowStateValue As String = "WindowState"
        End Class

#End Region

#Region " グリッドプロパティ設定名定数 "

        ''' <summary>グリッドプロパティ設定名定数</summary>
        Public Class GridPropertyNames
            ''' <summary>グリッドプロパティ設定フォルダ名</summary>
            Public Shared ReadOnly Key As String = "GridProperties"
            ''' <summary>横目盛間隔値名</summary>
            Public Shared ReadOnly GridHorizonInterval As String = "GridHorizonInterval"
            ''' <summary>縦目盛間隔値名</summary>
            Public Shared ReadOnly GridVerticalInterval As String = "GridVerticalInterval"
            ''' <summary>目盛線色値名</summary>
            Public Shared ReadOnly GridLineColor As String = "GridLineColor"
            ''' <summary>目盛線スタイル値名</summary>
            Public Shared ReadOnly GridLineStyle As String = "GridLineStyle"
            ''' <summary>目盛線太さ値名</summary>
            Public Shared ReadOnly GridLineWidth As String = "GridLineWidth"
        End Class

#End Region

#Region " 図面用紙設定プロパティ設定名定数 "

        ''' <summary>図面用紙設定プロパティ設定名定数</summary>
        Public Class DrawingPaperSizePropertyNames
            ''' <summary>図面用紙設定プロパティ設定フォルダ名</summary>
            Public Shared ReadOnly Key As String = "DrawingPaperSizeProperties"
            ''' <summary>用紙種類キー値名</summary>
            Public Shared ReadOnly PaperKey As String = "PaperKey"
            ''' <summary>用紙向き値名</summary>
            Public Shared ReadOnly PaperOrientation As String = "PaperOrientation"
            ''' <summary>用紙幅オリジナル値名</summary>
            Public Shared ReadOnly PaperOriginalSizeWidth As String = "PaperOriginalSizeWidth"
            ''' <summary>用紙高さオリジナル値名</summary>
            Public Shared ReadOnly PaperOriginalSizeHeight As String = "PaperOriginalSizeHeight"
            ''' <summary>用紙スケール値名</summary>
            Public Shared ReadOnly PaperScale As String = "PaperScale"
        End Class

#End Region

#Region " 自動バックアップオプション名定数 "

        ''' <summary>自動バックアップオプション名定数</summary>
        Public Class AutoBackupNames
            ''' <summary>自動バックアップフォルダ名</summary>
            Public Shared ReadOnly Key As String = "AutoBackup"
            ''' <summary>有効値名</summary>
            Public Shared ReadOnly Enabled As String = "Enabled"
            ''' <summary>間隔値名</summary>
            Public Shared ReadOnly Interval As String = "Interval"
        End Class

#End Region

#Region " 構築・破棄処理 "

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New(ByVal localApplicationDataFolderPath As String _
                       , Optional ByVal isNextInstance As Boolean = False)
            ' The file always sits directly in the given folder under the fixed name, so two
            ' instances built on the same folder point at the same settings file.
            Dim configFilePath As String = Path.Combine(localApplicationDataFolderPath, _configFileName)
            ' isNextInstance is passed straight to ConfigFile; this class makes no other use of
            ' it.
            _configFile = New ConfigFile(configFilePath, isNextInstance)

            ' This self-assignment reads the effective font file name and writes it back, so the
            ' value is in the file after construction. While
            ' UseSystemDefaultExternalCharacterFontFile is True, which is its default, the getter
            ' returns the Fonts-folder default, so this line replaces any custom name stored
            ' earlier with that default path.
            ExternalCharacterFontFileName = ExternalCharacterFontFileName
        End Sub

        ' 重複する呼び出しを検知するには
        Protected disposed As Boolean = False



        ''' <summary>
        ''' インスタンスの後始末を行います
        ''' </summary>
        ''' <remarks>
        ''' </remarks>
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Runs the shared cleanup with disposing True, which saves the settings before the
            ' ConfigFile is released.
            Dispose(True)
            ' The cleanup has already run above, so the runtime is told to skip finalization of
            ' this instance.
            GC.SuppressFinalize(Me)
        End Sub

        ''' <summary>
        ''' インスタンスの後始末を行います
        ''' </summary>
        ''' <param name="disposing"></param>
        ''' <remarks>
        ''' </remarks>
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' The disposed flag turns repeat calls into no-ops, so the settings are saved and the
            ' ConfigFile disposed at most once.
            If (Not Me.disposed) Then
                ' Only the explicit Dispose path touches _configFile. With disposing False the
                ' ConfigFile is neither saved nor disposed; the reference is only dropped.
                If (disposing) Then
                    If _configFile IsNot Nothing Then
                        ' Save must come before Dispose so pending changes are written while the
                        ' ConfigFile is still usable. Apart from the temporary-file methods, no
                        ' setter in this class saves, so changes made through them reach disk here
                        ' unless something else saves first.
                        _configFile.Save()
                        _configFile.Dispose()
                    End If
                End If

                ' Once the reference is cleared, any later property or method call on this
                ' instance fails with a NullReferenceException instead of reaching a disposed
                ' file.
                _configFile = Nothing

                Me.disposed = True
            End If
        End Sub

#End Region

#Region " 基本読み書きメソッド群 "

        ''' <summary>
        ''' コンフィグファイル
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property File() As ConfigFile
            Get
                ' Exposes the underlying ConfigFile so callers can read or write keys that have no
                ' property here. Such writes are saved together with everything else on Dispose.
                Return _configFile
            End Get
        End Property

        ''' <summary>外観設定キー名を作成し、取得します</summary>
        ''' <param name="keyName">キー名</param>
        ''' <returns>新しいキー名</returns>
        Public Shared Function GetControlConfigKeyName(ByVal keyName As String) As String
            ' Prefixes the given name with the ControlConfigs key. For example, a form named
            ' MainForm is stored under ControlConfigs, then the separator, then MainForm, and
            ' ClearControlConfigs deletes all such keys as a group.
            Return AppConfig.CombineKeyName(AppConfig._controlConfigsKeyName, keyName)
        End Function

        ''' <summary>キー名を連結します</summary>
        ''' <param name="keyName1">キー名1</param>
        ''' <param name="keyName2">キー名2</param>
        ''' <returns>新しいキー名</returns>
        Public Shared Function CombineKeyName(ByVal keyName1 As String, ByVal keyName2 As String) As String
            ' Joins the two names with ConfigFile.KeySeparator so the result addresses a nested
            ' key. Empty parts, or parts that already contain the separator, are not checked.
            Return keyName1 + ConfigFile.KeySeparator + keyName2
        End Function

#End Region

#Region " 外観設定クリア "

        ''' <summary>
        ''' 外観設定をクリアします
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ClearControlConfigs()
            ' Deletes the whole ControlConfigs key, which removes every saved form bound, window
            ' state and SaveValue entry for all forms at once.
            _configFile.DeleteKey(_controlConfigsKeyName)
        End Sub

#End Region

#Region " ファイルアクセス順表示 読み書き "

        ''' <summary>
        ''' ファイルアクセス順表示を初期化します
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ClearFileAccessHistrys()
            ' Removes every history entry. After this, GetFileAccessHistry returns an empty string
            ' for any number.
            _configFile.DeleteKey(AppConfig.FileAccessHistryNames.Key)
        End Sub

        ''' <summary>
        ''' ファイルアクセス順表示を読み込みます
        ''' </summary>
        ''' <param name="number">項目番号</param>
        ''' <returns>ファイルパス</returns>
        ''' <remarks></remarks>
        Public Function GetFileAccessHistry(ByVal number As Int32) As String
            ' The value name is BaseValue plus the number, so number 3 reads Item3. A missing
            ' entry yields an empty string, which a caller can treat as the end of the list.
            Return _configFile.GetValue( _
                AppConfig.FileAccessHistryNames.Key _
                , AppConfig.FileAccessHistryNames.BaseValue + number.ToString() _
                , "")
        End Function

        ''' <summary>
        ''' ファイルアクセス順表示を保存します
        ''' </summary>
        ''' <param name="number">項目番号</param>
        ''' <param name="filePath">ファイルパス</param>
        ''' <remarks></remarks>
        Public Sub SetFileAccessHistry(ByVal number As Int32, ByVal filePath As String)
            ' Writes the same Item-plus-number name the getter reads. Numbering, gaps and removing
            ' stale entries are left to the caller; nothing is renumbered here.
            _configFile.SetValue( _
                AppConfig.FileAccessHistryNames.Key _
                , AppConfig.FileAccessHistryNames.BaseValue + number.ToString() _
                , filePath)
        End Sub

#End Region

#Region " 一時ファイル読み書き "

        ''' <summary>
        ''' 一時ファイルをクリアします
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ClearTemporaryFileInfo()
            ' Walks the recorded entries from the last index to the first and reads each entry's
            ' Path attribute. An entry without a Path comes back as Nothing and is skipped.
            For index As Int32 = _configFile.GetValueCount(TemporaryFileInfoNames.Key) - 1 To 0 Step -1
                Dim fullPath As String = _
                    _configFile.GetAttr(TemporaryFileInfoNames.Key _
                    , index _
                    , TemporaryFileInfoNames.Path _
                    , CType(Nothing, String) _
                    )

                If fullPath IsNot Nothing Then
                    ' A directory path is deleted recursively with all its contents, and a file
                    ' path is deleted on its own. A path that no longer exists on disk is ignored.
                    If Directory.Exists(fullPath) Then
                        ' Failures such as a locked file or denied access are swallowed, so the
                        ' remaining entries are still processed.
                        Try
                            Directory.Delete(fullPath, True)
                        Catch
                        End Try
                    ElseIf System.IO.File.Exists(fullPath) Then
                        Try
                            System.IO.File.Delete(fullPath)
                        Catch
                        End Try
                    End If
                End If
            Next
            ' The whole key is removed afterwards, so records whose deletion failed are also
            ' forgotten and no later call retries them. Unlike Add and Remove, no Save follows
            ' here, so the removal reaches disk with the next save.
            _configFile.DeleteKey(TemporaryFileInfoNames.Key)
        End Sub

        ''' <summary>
        ''' 一時ファイル情報を追加します。
        ''' </summary>
        ''' <param name="temporaryFile">一時ファイル情報</param>
        ''' <remarks>
        ''' </remarks>
        Public Sub AddTemporaryFileInfo(ByVal temporaryFile As TemporaryFile)
            ' Passes the object's path and type to the overload that does the writing.
            AddTemporaryFileInfo(temporaryFile.FullPath, temporaryFile.Type)
        End Sub

        ''' <summary>
        ''' 一時ファイル情報を追加します。
        ''' </summary>
        ''' <param name="fullPath">ファイルフルパス</param>
        ''' <param name="tempType">一時ファイル種類</param>
        ''' <remarks>
        ''' </remarks>
        Public Sub AddTemporaryFileInfo(ByVal fullPath As String _
                                        , ByVal tempType As TemporaryType)
            ' Each record carries two attributes: Type, holding the enum member's name as text,
            ' and Path, holding the path as given. RemoveTemporaryFileInfo and
            ' ClearTemporaryFileInfo read them back by these same names.
            Dim items As ConfigFile.AttrItem() = _
                New ConfigFile.AttrItem() { _
                    New ConfigFile.AttrItem(TemporaryFileInfoNames.Type, tempType.ToString()) _
                    , New ConfigFile.AttrItem(TemporaryFileInfoNames.Path, fullPath) _
                }
            ' Nothing checks whether the same path is already recorded. RemoveTemporaryFileInfo
            ' later deletes every record that matches, so duplicates do not survive a remove.
            _configFile.AddValueAttr(TemporaryFileInfoNames.Key _
                , TemporaryFileInfoNames.Item _
                , items _
                )

            '必ず保存
            _configFile.Save()
        End Sub

        ''' <summary>
        ''' 一時ファイル情報を削除します。
        ''' </summary>
        ''' <param name="temporaryFile">一時ファイル情報</param>
        ''' <remarks>
        ''' </remarks>
        Public Sub RemoveTemporaryFileInfo(ByVal temporaryFile As TemporaryFile)
            ' Passes the object's path and type to the overload that searches and deletes.
            RemoveTemporaryFileInfo(temporaryFile.FullPath, temporaryFile.Type)
        End Sub

        ''' <summary>
        ''' 一時ファイル情報を削除します。
        ''' </summary>
        ''' <param name="fullPath">ファイルフルパス</param>
        ''' <param name="tempType">一時ファイル種類</param>
        ''' <remarks>
        ''' </remarks>
        Public Sub RemoveTemporaryFileInfo(ByVal fullPath As String _
                                           , ByVal tempType As TemporaryType)
            ' Iterates downward so that deleting the entry at index i leaves the indexes still to
            ' be visited, all below i, unchanged. The file is saved afterwards even when nothing
            ' matched.
            For index As Int32 = _configFile.GetValueCount(TemporaryFileInfoNames.Key) - 1 To 0 Step -1
                Dim type As String = _
                    _configFile.GetAttr(TemporaryFileInfoNames.Key _
                    , index _
                    , TemporaryFileInfoNames.Type _
                    , CType(Nothing, String) _
                    )

                ' Maps the stored type text back to the enum. Only the exact DrawingFile name
                ' gives DrawingFile; any other text, and a missing attribute, count as Undefined.
                Dim type_ As TemporaryType
                If type = TemporaryType.DrawingFile.ToString() Then
                    type_ = TemporaryType.DrawingFile
                Else
                    type_ = TemporaryType.Undefined
                End If

                ' An entry is removed only when both its type and its path match. For example, a
                ' request for Undefined matches any record whose Type text is not DrawingFile.
                If type_ = tempType Then
                    Dim fullPath_ As String = _
                        _configFile.GetAttr(TemporaryFileInfoNames.Key _
                        , index _
                        , TemporaryFileInfoNames.Path _
                        , CType(Nothing, String) _
                        )

                    ' Both paths are lowered before comparing, so C:\Temp\A.tmp and c:\temp\a.tmp
                    ' match. Every matching record is deleted, not just the first one found.
                    If fullPath_ IsNot Nothing _
                        AndAlso fullPath_.ToLower() = fullPath.ToLower() Then
                        _configFile.DeleteValue(TemporaryFileInfoNames.Key, index)
                    End If
                End If
            Next

            '必ず保存
            _configFile.Save()
        End Sub

#End Region

#Region " 一般オプション読み書き "

        ''' <summary>
        ''' カレントフォルダパスを読み込みます
        ''' </summary>
        ''' <remarks></remarks>
        Public Property CurrentFolderPath() As String
            Get
                ' When no folder has been stored, the user's Personal (documents) folder is
                ' returned. That fallback is computed again on every read.
                Return _
                    _configFile.GetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.CurrentFolderPathValue _
                    , System.Environment.GetFolderPath( _
                        System.Environment.SpecialFolder.Personal))
            End Get
            Set(ByVal value As String)
                _
                    _configFile.SetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.CurrentFolderPathValue _
                    , value)
            End Set
        End Property

        ''' <summary>
        '''企業別共通情報ファイルのパスを取得又は設定します
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CommonFilePath() As String
            Get
                ' The default for the common file path is built from the per-user local
                ' application data folder.
                Dim specialFolder As Environment.SpecialFolder = Environment.SpecialFolder.LocalApplicationData
                Dim default_ As String = Environment.GetFolderPath(specialFolder)

                ' Adds Root.Constants.ProductShortName as a subfolder. This result is only the
                ' fallback, returned when no path is stored.
                default_ = Path.Combine(default_, Root.Constants.ProductShortName)

                Return _
                    _configFile.GetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.CommonFilePathValue _
                    , default_)
            End Get
            Set(ByVal value As String)
                _
                    _configFile.SetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.CommonFilePathValue _
                    , value)
            End Set
        End Property


        ''' <summary>
        ''' 企業別共通情報ファイルのパスを初期値に戻します
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ResetCommonFilePath()
            ' Deleting the stored value makes the getter fall back to its computed default. Any
            ' exception from the delete is ignored.
            Try
                Me._configFile.DeleteValue(GeneralOptionNames.Key, GeneralOptionNames.CommonFilePathValue)
            Catch ex As Exception

            End Try
            ' This self-assignment writes that computed default back explicitly, so afterwards the
            ' file holds the default path rather than having no entry.
            CommonFilePath = CommonFilePath
        End Sub

        ''' <summary>
        ''' 外字フォントファイル名を取得又は設定します
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ExternalCharacterFontFileName() As String
            Get
                ' The default is a fixed font file name inside the system Fonts folder.
                Dim default_ As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "eudc.tte")

                ' While the flag is True, the stored name is ignored entirely. The setter still
                ' stores whatever it is given, and that name takes effect only once the flag is
                ' set to False.
                If Me.UseSystemDefaultExternalCharacterFontFile = True Then
                    Return default_
                Else
                    Return _
                        _configFile.GetValue( _
                        GeneralOptionNames.Key _
                        , GeneralOptionNames.ExternalCharacterFontFileNameValue _
                        , default_)
                End If
            End Get
            Set(ByVal value As String)
                _
                    _configFile.SetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.ExternalCharacterFontFileNameValue _
                    , value)
            End Set
        End Property


        ''' <summary>
        ''' システムデフォルトの外字フォントファイル をつかうかどうか取得又は設定します
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UseSystemDefaultExternalCharacterFontFile() As Boolean
            Get
                ' Defaults to True, so a configuration with nothing stored uses the system font
                ' file, and the constructor's write-back stores that path.
                Return _
                    _configFile.GetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.UseSystemDefaultExternalCharacterFontFile _
                    , True)
            End Get
            Set(ByVal value As Boolean)
                _
                    _configFile.SetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.UseSystemDefaultExternalCharacterFontFile _
                    , value)
            End Set
        End Property

        ''' <summary>
        ''' コントロールコンフィグ保存フラグを取得又は設定
        ''' </summary>
        ''' <remarks></remarks>
        Public Property ControlConfigSave() As Boolean
            Get
                ' Defaults to True when nothing is stored. No method in this class checks the
                ' flag; SaveFormBounds and SaveValue write regardless of it.
                Return _
                    _configFile.GetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.ControlConfigSaveValue _
                    , True)
            End Get
            Set(ByVal value As Boolean)
                _
                    _configFile.SetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.ControlConfigSaveValue _
                    , value)
            End Set
        End Property

        ''' <summary>
        ''' 登録機関
        ''' </summary>
        ''' <remarks></remarks>
        Public Property EvaluationOrganizationName() As String
            Get
                ' When no organization name is stored, a fixed built-in text is returned; any
                ' stored text, including an empty one, replaces it.
                Return _
                    _configFile.GetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.EvaluationOrganizationNameValue _
                    , "見本評価機関株式会社")
            End Get
            Set(ByVal value As String)
                _
                    _configFile.SetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.EvaluationOrganizationNameValue _
                    , value)
            End Set
        End Property

        ''' <summary>
        ''' 登録者名
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PersonName() As String
            Get
                ' When no person name is stored, a fixed built-in text is returned; the setter
                ' stores the value verbatim.
                Return _
                    _configFile.GetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.PersonNameValue _
                    , "代表取締役　見本 太郎")
            End Get
            Set(ByVal value As String)
                _
                    _configFile.SetValue( _
                    GeneralOptionNames.Key _
                    , GeneralOptionNames.PersonNameValue _
                    , value)
            End Set
        End Property

#End Region

#Region " 登録 読み書き "

        ''' <summary>
        ''' システムデータファイルの日付時刻を取得又は設定します。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        Public Property SystemDataFileDateTime() As DateTime
            Get
                ' MinValue stands for "no date". It is returned when nothing is stored and also
                ' when the text does not parse, because TryParse leaves MinValue in its output on
                ' failure.
                Dim date_ As DateTime = DateTime.MinValue
                Dim dateText As String = _
                    _configFile.GetValue( _
                    RegistryNames.Key _
                    , RegistryNames.SystemDataFileDateTime _
                    , "" _
                    )
                If dateText.Length <> 0 Then
                    ' Parsing uses the current culture, matching the setter's ToString. Text
                    ' written under one culture may not parse under another, and it then reads as
                    ' MinValue.
                    DateTime.TryParse(dateText, date_)
                End If
                Return date_
            End Get
            Set(ByVal value As DateTime)
                ' The default ToString format keeps only whole seconds, so a value read back can
                ' differ from the one written by its fractional second. Keep that in mind when
                ' comparing against file timestamps.
                _configFile.SetValue( _
                    RegistryNames.Key _
                    , RegistryNames.SystemDataFileDateTime _
                    , value.ToString() _
                    )
            End Set
        End Property

        ''' <summary>
        ''' 書き込みたバージョンを取得又は設定します。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        Public Property WritedAppVersion() As String
            Get
                ' Returns an empty string when no version has been written. The text is not
                ' checked for any version format.
                Dim ver As String = _
                    _configFile.GetValue( _
                    RegistryNames.Key _
                    , RegistryNames.WritedAppVersion _
                    , "" _
                    )
                Return ver
            End Get
            Set(ByVal value As String)
                _configFile.SetValue( _
                    RegistryNames.Key _
                    , RegistryNames.WritedAppVersion _
                    , value _
                    )
            End Set
        End Property

        ''' <summary>
        ''' ライセンスマネージャのサーバのアドレスを取得又は設定します。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        Public Property LicenseManagerServerAddress() As String
            Get
                ' Returns an empty string when unset. The address is stored verbatim with no
                ' validation.
                Return _
                    _configFile.GetValue( _
                    RegistryNames.Key _
                    , RegistryNames.LicenseManagerServerAddress _
                    , "" _
                    )
            End Get
            Set(ByVal value As String)
                _configFile.SetValue( _
                    RegistryNames.Key _
                    , RegistryNames.LicenseManagerServerAddress _
                    , value _
                    )
            End Set
        End Property

#End Region

#Region " カスタムカラー読み書き "

        ''' <summary>
        ''' カスタムカラーを取得又は設定します。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        Public Property CustomColors() As Int32()
            Get
                '連番を１にセット
                Dim index_ As Int32 = 1
                ' Reads consecutive values Item1, Item2, and so on until the first empty or
                ' missing one. For example, with Item1 and Item2 stored and Item3 absent, the
                ' result has two elements, and anything after a gap is never read.
                Dim list As New List(Of Int32)()

                Dim color_ As String
                While True
                    color_ = _
                        _configFile.GetValue( _
                        CustomColorNames.Key _
                        , CustomColorNames.Item + index_.ToString() _
                        , "" _
                        )

                    ' An empty text, whether stored or produced by the missing-value default, ends
                    ' the list.
                    If color_.Length = 0 Then Exit While

                    ' Conversion is left to ConvertValue.ToInt, so the accepted text format is
                    ' whatever that method handles.
                    list.Add( _
                        ConvertValue.ToInt(color_) _
                        )

                    index_ += 1
                End While

                ' Returns an empty array when Item1 is absent.
                Return list.ToArray()
            End Get
            Set(ByVal value As Int32())
                ' The key is cleared first so a shorter list leaves no stale entries. Writing 3
                ' colors over an earlier 5 would otherwise leave Item4 and Item5, and the getter
                ' would read them back as part of the list.
                _configFile.DeleteKey(CustomColorNames.Key)

                '連番を１にセット
                Dim index_ As Int32 = 1

                ' Numbering restarts at 1 with no gaps, which matches the getter's
                ' stop-at-first-empty loop. An empty array leaves the key with no items.
                For Each item_ As Int32 In value
                    _configFile.SetValue( _
                        CustomColorNames.Key _
                        , CustomColorNames.Item + index_.ToString() _
                        , item_.ToString() _
                        )
                    index_ += 1
                Next
            End Set
        End Property

#End Region

#Region " 自動バックアップオプション読み書き "

        ''' <summary>
        ''' 自動バックアップ実行の有無を取得又は設定します。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        Public Property AutoBackupEnabled() As Boolean
            Get
                ' Automatic backup is enabled when nothing is stored.
                Return _
                    _configFile.GetValue(AutoBackupNames.Key, AutoBackupNames.Enabled, True)
            End Get
            Set(ByVal value As Boolean)
                _
                    _configFile.SetValue(AutoBackupNames.Key, AutoBackupNames.Enabled, value)
            End Set
        End Property

        ''' <summary>
        ''' 自動バックアップ間隔(分)を取得又は設定します。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' </remarks>
        Public Property AutoBackupInterval() As Int32
            Get
                ' The interval is in minutes and defaults to 10 when unset. There is no range
                ' check, so 0 or negative values are stored and returned as given.
                Return _
                    _configFile.GetValue(AutoBackupNames.Key, AutoBackupNames.Interval, 10)

            End Get
            Set(ByVal value As Int32)
                _
                    _configFile.SetValue(AutoBackupNames.Key, AutoBackupNames.Interval, value)
            End Set
        End Property

#End Region

#Region " フォーム位置情報読み書き "

        ''' <summary>
        ''' フォーム位置情報を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <returns>フォーム位置</returns>
        ''' <remarks></remarks>
        Public Function LoadFormLocation(ByVal form As Form) As Point
            ' Uses the form's Name as the config key, so forms that share a Name share saved
            ' bounds. The overload that takes configKeyName lets a caller choose a different key.
            Return LoadFormLocation(form, form.Name)
        End Function


        ''' <summary>
        ''' フォーム位置情報を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="configKeyName">コンフィグキー名</param>
        ''' <returns>フォーム位置</returns>
        ''' <remarks></remarks>
        Public Function LoadFormLocation(ByVal form As Form, ByVal configKeyName As String) As Point
            ' Reads under ControlConfigs plus the key, in the FormBounds element, from the X and Y
            ' attributes.
            Dim name As String = _
                GetControlConfigKeyName(configKeyName)

            ' Each coordinate defaults to the form's current one, so a form with no saved bounds
            ' stays where it is.
            Dim x As Int32 = _
                _configFile.GetAttr( _
                    name _
                    , AppConfig.FormBoundNames.Key _
                    , AppConfig.FormBoundNames.XValue _
                    , form.Location.X)

            Dim y As Int32 = _
                _configFile.GetAttr( _
                    name _
                    , AppConfig.FormBoundNames.Key _
                    , AppConfig.FormBoundNames.YValue _
                    , form.Location.Y)

            ' The position is not checked against the screens. SetFormPosInScreen can move a form
            ' that would land outside the work area.
            Return New Point(x, y)
        End Function

        ''' <summary>
        ''' フォーム幅を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <returns>フォーム幅</returns>
        ''' <remarks></remarks>
        Public Function LoadFormSize(ByVal form As Form) As Size
            ' Uses the form's Name as the config key, the same key LoadFormLocation and
            ' SaveFormBounds use.
            Return LoadFormSize(form, form.Name)
        End Function

        ''' <summary>
        ''' フォーム幅を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="configKeyName">コンフィグキー名</param>
        ''' <returns>フォーム幅</returns>
        ''' <remarks></remarks>
        Public Function LoadFormSize(ByVal form As Form, ByVal configKeyName As String) As Size
            Dim name As String = _
                GetControlConfigKeyName(configKeyName)

            ' Width and height each fall back to the form's current size on their own, so a file
            ' holding only one of them still yields a usable size.
            Dim width As Int32 = _
                _configFile.GetAttr( _
                    name _
                    , AppConfig.FormBoundNames.Key _
                    , AppConfig.FormBoundNames.WidthValue _
                    , form.Size.Width _
                    )

            Dim height As Int32 = _
                _configFile.GetAttr( _
                    name _
                    , AppConfig.FormBoundNames.Key _
                    , AppConfig.FormBoundNames.HeightValue _
                    , form.Size.Height _
                    )

            Return New Size(width, height)
        End Function

        ''' <summary>
        ''' フォームウィンドウ状態を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <returns>フォームウィンドウ状態</returns>
        ''' <remarks></remarks>
        Public Function LoadFormWindowState( _
            ByVal form As Form, ByVal defaultFormWindowState As FormWindowState) As FormWindowState
            ' Uses the form's Name as the key, with the caller's state as the fallback.
            Return LoadFormWindowState(form, form.Name, defaultFormWindowState)
        End Function


        ''' <summary>
        ''' フォームウィンドウ状態を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="configKeyName">コンフィグキー名</param>
        ''' <returns>フォームウィンドウ状態</returns>
        ''' <remarks></remarks>
        Public Function LoadFormWindowState( _
        ByVal form As Form, ByVal configKeyName As String, ByVal defaultFormWindowState As FormWindowState) As FormWindowState
            Dim name As String = GetControlConfigKeyName(configKeyName)

            ' The state is stored as the enum's integer and falls back to the caller's default
            ' when absent. For example, Maximized is stored as 2 and cast back on read.
            Dim windowState As Int32 = _
                _configFile.GetAttr( _
                    name _
                    , AppConfig.FormBoundNames.Key _
                    , AppConfig.FormBoundNames.WindowStateValue _
                , CType(defaultFormWindowState, Int32))

            ' The cast accepts any integer, so a hand-edited value outside the enum passes through
            ' unchanged.
            Return CType(windowState, FormWindowState)
        End Function

        ''' <summary>
        ''' フォーム位置情報を保存します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <remarks></remarks>
        Public Sub SaveFormBounds(ByVal form As Form)
            ' Uses the form's Name as the key, matching the parameterless load overloads.
            SaveFormBounds(form, form.Name)
        End Sub

        ''' <summary>
        ''' フォーム位置情報を保存します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="configKeyName">コンフィグキー名</param>
        ''' <remarks>
        ''' 呼ばれる前にフォームは破棄されている可能性もあるため、ControlのWidth.Hieghtは使えない
        ''' </remarks>
        Public Sub SaveFormBounds(ByVal form As Form, ByVal configKeyName As String)
            ' Builds the same ControlConfigs key the loaders read, so what is saved here is what
            ' they find.
            Dim name As String = GetControlConfigKeyName(configKeyName)
#Region " オリジナルコーディング "
            ' Win32 GetWindowPlacement requires the length field to be set to the structure size
            ' before the call.
            Dim wpl As New WindowsAPI.WINDOWPLACEMENT()
            wpl.length = System.Convert.ToUInt32(Marshal.SizeOf(wpl))
            ' The placement gives the window's normal (restored) rectangle even while the window
            ' is maximized or minimized, so the saved bounds are the ones to restore to. Reading
            ' form.Handle creates the handle if it does not exist yet.
            WindowsAPI.GetWindowPlacement(form.Handle, wpl)

            ' X and Y come from the top-left corner of the normal rectangle, not from the form's
            ' current Location.
            _configFile.SetAttr(name _
                , AppConfig.FormBoundNames.Key _
                , AppConfig.FormBoundNames.XValue _
                , wpl.rcNormalPosition.left _
            )

            _configFile.SetAttr(name _
                , AppConfig.FormBoundNames.Key _
                , AppConfig.FormBoundNames.YValue _
                , wpl.rcNormalPosition.top _
            )

            ' Width and height come from the rectangle's edges. For example, left 100 and right
            ' 900 give a width of 800.
            _configFile.SetAttr(name _
                , AppConfig.FormBoundNames.Key _
                , AppConfig.FormBoundNames.WidthValue _
                , wpl.rcNormalPosition.right - wpl.rcNormalPosition.left _
            )

            _configFile.SetAttr(name _
                , AppConfig.FormBoundNames.Key _
                , AppConfig.FormBoundNames.HeightValue _
                , wpl.rcNormalPosition.bottom - wpl.rcNormalPosition.top _
            )

            ' The window state is saved apart from the bounds, so a maximized form is recorded as
            ' maximized and keeps its restore rectangle. None of these writes is saved to disk
            ' here.
            _configFile.SetAttr(name _
                , AppConfig.FormBoundNames.Key _
                , AppConfig.FormBoundNames.WindowStateValue _
                , CInt(form.WindowState) _
            )
#End Region

        End Sub

        ''' <summary>
        ''' 数値項目値を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="valueElementName">要素名</param>
        ''' <param name="valueAttrName">属性名</param>
        ''' <param name="defaultValue">属性値</param>
        ''' <returns>属性値</returns>
        ''' <remarks></remarks>
        Public Function LoadValue(ByVal form As Form _
            , ByVal valueElementName As String _
            , ByVal valueAttrName As String _
            , ByVal defaultValue As Int32) As Int32

            ' Turns the default into text, reads through the string overload, and converts the
            ' result with ConvertValue.ToInt. For example, a default of 5 with nothing stored
            ' returns 5.
            Return _
                ConvertValue.ToInt( _
                    LoadValue(form, valueElementName, valueAttrName, defaultValue.ToString()) _
                    )
        End Function

        ''' <summary>
        ''' 項目値を取得します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="valueElementName">要素名</param>
        ''' <param name="valueAttrName">属性名</param>
        ''' <param name="defaultValue">属性値</param>
        ''' <returns>属性値</returns>
        ''' <remarks></remarks>
        Public Function LoadValue(ByVal form As Form, _
            ByVal valueElementName As String, _
            ByVal valueAttrName As String, ByVal defaultValue As String) As String
            ' The key always comes from form.Name. Unlike the bounds methods, there is no overload
            ' for another key, so forms that share a Name share these values.
            Dim name As String = _
    GetControlConfigKeyName(form.Name)

            ' The element and attribute names come from the caller and sit under the same form key
            ' as FormBounds. Passing FormBounds with X, Y, Width, Height or WindowState would read
            ' the saved bounds.
            Return _
                _configFile.GetAttr( _
                    name _
                    , valueElementName _
                    , valueAttrName _
                    , defaultValue _
                )
        End Function

        ''' <summary>
        ''' 数値項目値を書き出します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="valueElementName">要素名</param>
        ''' <param name="valueAttrName">属性名</param>
        ''' <param name="value">属性値</param>
        ''' <remarks></remarks>
        Public Sub SaveValue(ByVal form As Form, _
            ByVal valueElementName As String, _
            ByVal valueAttrName As String, ByVal value As Int32)
            ' Numbers are stored as text, and the numeric LoadValue converts them back.
            SaveValue(form, valueElementName, valueAttrName, value.ToString())
        End Sub

        ''' <summary>
        ''' 項目値を書き出します
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <param name="valueElementName">要素名</param>
        ''' <param name="valueAttrName">属性名</param>
        ''' <param name="value">属性値</param>
        ''' <remarks></remarks>
        Public Sub SaveValue(ByVal form As Form, _
            ByVal valueElementName As String, _
            ByVal valueAttrName As String, ByVal value As String)
            Dim name As String = _
                GetControlConfigKeyName(form.Name)

            ' The value is only set in memory; it reaches disk with the next Save, normally in
            ' Dispose.
            _configFile.SetAttr(name _
                , valueElementName _
                , valueAttrName _
                , value _
            )
        End Sub
        ''' <summary>
        ''' フォームの位置が画面内に入っているか調べ、
        ''' 外に出ていた場合入るように移動する
        ''' </summary>
        ''' <param name="form">フォーム</param>
        ''' <remarks></remarks>
        Public Sub SetFormPosInScreen(ByVal form As System.Windows.Forms.Form)
            ' Screen.GetWorkingArea returns the work area, excluding the taskbar, of the display
            ' that holds the largest part of the form.
            Dim bounds As Rectangle = Screen.GetWorkingArea(form)
            ' When all four edges already lie inside the area, nothing is changed.
            If form.Left >= bounds.Left AndAlso form.Right <= bounds.Right _
                AndAlso form.Top >= bounds.Top AndAlso form.Bottom <= bounds.Bottom Then
                Return
            End If
            Dim left As Int32 = form.Left
            ' When the right edge overhangs, the form shifts left so its right edge meets the
            ' area's edge and its width is kept. For example, with an area of 0 to 1920 and a form
            ' at left 1500 with width 600, left becomes 1320.
            If form.Right > bounds.Right Then
                left = bounds.Right - (form.Right - form.Left)
            End If
            ' The left edge is then clamped, so a form wider than the area ends up left-aligned
            ' and still overhangs on the right. For example, a width of 2000 gives -80, which is
            ' clamped to 0.
            If left < bounds.Left Then left = bounds.Left

            Dim top As Int32 = form.Top
            ' Vertical placement follows the same two steps: first shift up if the bottom
            ' overhangs, then clamp the top edge.
            If form.Bottom > bounds.Bottom Then
                top = bounds.Bottom - (form.Bottom - form.Top)
            End If
            If top < bounds.Top Then top = bounds.Top

            ' Only the position changes; the form's size is never altered, even when it is larger
            ' than the work area.
            form.Left = left
            form.Top = top
        End Sub

#End Region

#Region " メニュー幅サイズ "

        ''' <summary>
        ''' メニュー幅サイズを取得または設定します。
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MenuSplitterPaneWidth() As Int32
            Get
                ' Starts from the built-in 216 and also passes that value as the text default for
                ' a missing entry.
                Dim paneWidth As Int32 = Me._menuSplitterPaneWidth
                ' The width is stored as text and parsed here. Stored text that is not an integer
                ' makes TryParse set paneWidth to 0, so the result is 0 rather than 216.
                Int32.TryParse( _
                    Me._configFile.GetValue(GeneralOptionNames.Key _
                    , GeneralOptionNames.MenuSplitterPaneWidth _
                    , Me._menuSplitterPaneWidth.ToString()) _
                    , paneWidth)
                ' The setter writes value.ToString(), so any width written through this property
                ' parses back unchanged.
                Return paneWidth
            End Get
            Set(ByVal value As Int32)
                '保存
                Me._configFile.SetValue(AppConfig.GeneralOptionNames.Key _
                    , AppConfig.GeneralOptionNames.MenuSplitterPaneWidth _
                    , value.ToString())
            End Set
        End Property

#End Region
    End Class
End Namespace
