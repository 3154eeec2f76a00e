' Builds and holds one instance of every application command, each constructed with this
' collection so that it can reach the shared Root. Commands are exposed as ReadOnly fields for
' menus and tool strips to bind to. Work pages are looked up by WorkPageKeys either through a
' Select Case over the fields or through a dictionary filled in the constructor. Both lookups
' return Nothing for keys they do not cover, so callers must check the result. Root is fixed at
' construction, and every command reads it through its owner.
Imports WELDATIA

Namespace CommandObjects
  Public Class Commands
    ''' <summary>ルート</summary>
    Protected _root As Root = Nothing

    Public Sub New(rootObject As Root)
      _root = rootObject

      ' Each command receives Me as its owner and resolves Root through it on every access.
      [New] = New NewCommand(Me, My.Resources.NewDocument)
      Open = New OpenCommand(Me, My.Resources.Open)
      ' Close and Exit get no image, so RefreshToolStripItem keeps whatever image their bound
      ' items already have.
      Close = New CloseCommand(Me, Nothing)
      Save = New SaveCommand(Me, My.Resources.Save)
      SaveAs = New SaveAsCommand(Me, My.Resources.SaveDocument)
      ' ProjectProperty is a second NewCommand built with isProperty True: it shows 物件情報 as its
      ' text but runs the same Click as New.
      ProjectProperty = New NewCommand(Me, My.Resources.Properties, True)
      [Exit] = New ExitCommand(Me, Nothing)

      [Option] = New OptionCommand(Me, Nothing)

      HomePage = New HomePageCommand(Me, Nothing)
      AgencySearch = New AgencySearchCommand(Me, Nothing)
      OpenManual = New OpenManualCommand(Me, My.Resources.pdficon_small)
      History = New HistoryCommand(Me, My.Resources.DocumentText)
      About = New AboutCommand(Me, Nothing)

      ' The four ExampleCommand instances are built with the same image and differ only in the
      ' string passed as the third argument.
      Shinsei = New ExampleCommand(Me, My.Resources.pdficon_small, "申請")
      Setumei = New ExampleCommand(Me, My.Resources.pdficon_small, "説明")
      Keisai = New ExampleCommand(Me, My.Resources.pdficon_small, "掲載")
      ZEH = New ExampleCommand(Me, My.Resources.pdficon_small, "ZEH")
      Reference = New ReferenceCommand(Me, Nothing)
      IndependentReference = New IndependentReferenceCommand(Me, Nothing)
      LongReference = New LongReferenceCommand(Me, Nothing)
      ERIENE = New ERIENECommand(Me, Nothing)

      ' ZoomIn and ZoomOut share ZoomCommand and are told apart only by the Boolean third
      ' argument, False and True respectively.
      ZoomIn = New ZoomCommand(Me, Nothing, False)
      ZoomOut = New ZoomCommand(Me, Nothing, True)
      OutputPDFSinglePage = New OutputPDFSinglePageCommand(Me, My.Resources.pdficon_small)

      ' Each WorkPageCommand is tied to one WorkPageKeys value, and the same key is used for its
      ' dictionary entry below.
      Home = New WorkPageCommand(Me, Nothing, WorkPageKeys.Home)

      Planning_Person = New WorkPageCommand(Me, Nothing, WorkPageKeys.申請者等の概要)
      Planning_Property = New WorkPageCommand(Me, Nothing, WorkPageKeys.申請物件概要)
      Planning_ReadVerify = New WorkPageCommand(Me, Nothing, WorkPageKeys.建築確認申請物件読込)

      BELS_Planning_Application = New WorkPageCommand(Me, Nothing, WorkPageKeys.BELS_申請書)
      BELS_Planning_Description = New WorkPageCommand(Me, Nothing, WorkPageKeys.BELS_設計内容説明書)
      BELS_Written_consent = New WorkPageCommand(Me, Nothing, WorkPageKeys.BELS_掲載承諾書)
      BELS_ZeroEnergy_Account = New WorkPageCommand(Me, Nothing, WorkPageKeys.BELS_ゼロエネ相当計算書)
      BELS_Zeb_Account = New WorkPageCommand(Me, Nothing, WorkPageKeys.BELS_ZEB計算書)

      OutputPDF = New WorkPageCommand(Me, Nothing, WorkPageKeys.PDF出力)
      OutputXML = New WorkPageCommand(Me, Nothing, WorkPageKeys.申請ファイル作成)

      ' The three StartModifyCommand instances pair a change-start work page key with the
      ' operation mode passed as the fourth argument.
      StartModifyDesign = New StartModifyCommand(Me, Nothing, WorkPageKeys.変更設計の開始, MainWindow.OperationModeKeys.設計評価)              '変更の開始
      StartModifyConstruction = New StartModifyCommand(Me, Nothing, WorkPageKeys.変更建設の開始, MainWindow.OperationModeKeys.建設評価)              '変更の開始
      StartModifyLongTerm = New StartModifyCommand(Me, Nothing, WorkPageKeys.変更長期の開始, MainWindow.OperationModeKeys.長期優良)              '変更の開始

      ' Holds fourteen entries. Dictionary.Add throws on a repeated key, so each key may be added
      ' only once. Each command is created above before it is added, since adding an unassigned
      ' field would store Nothing. Keys without an entry here make GetCommandFromWorkPageKey
      ' return Nothing.
      _workPageCommandCollection = New Dictionary(Of WorkPageKeys, Command)
      _workPageCommandCollection.Add(WorkPageKeys.Home, Home)
      _workPageCommandCollection.Add(WorkPageKeys.申請物件概要, Planning_Property)
      _workPageCommandCollection.Add(WorkPageKeys.申請者等の概要, Planning_Person)
      _workPageCommandCollection.Add(WorkPageKeys.建築確認申請物件読込, Planning_ReadVerify)
      _workPageCommandCollection.Add(WorkPageKeys.PDF出力, OutputPDF)
      _workPageCommandCollection.Add(WorkPageKeys.申請ファイル作成, OutputXML)
      _workPageCommandCollection.Add(WorkPageKeys.変更設計の開始, StartModifyDesign)
      _workPageCommandCollection.Add(WorkPageKeys.変更建設の開始, StartModifyConstruction)
      _workPageCommandCollection.Add(WorkPageKeys.変更長期の開始, StartModifyLongTerm)
      _workPageCommandCollection.Add(WorkPageKeys.BELS_申請書, BELS_Planning_Application)
      _workPageCommandCollection.Add(WorkPageKeys.BELS_設計内容説明書, BELS_Planning_Description)
      _workPageCommandCollection.Add(WorkPageKeys.BELS_掲載承諾書, BELS_Written_consent)
      _workPageCommandCollection.Add(WorkPageKeys.BELS_ゼロエネ相当計算書, BELS_ZeroEnergy_Account)
      _workPageCommandCollection.Add(WorkPageKeys.BELS_ZEB計算書, BELS_Zeb_Account)
    End Sub

    ''' <summary>
    ''' Returns the Root given to the constructor; commands call this through their own Root
    ''' property.
    ''' </summary>
    Public ReadOnly Property Root As Root
      Get
        Return _root
      End Get
    End Property

    ''' <summary>
    ''' ReadOnly fields can be assigned only in the constructor, so any field below that the
    ''' constructor does not set stays Nothing for the object's life.
    ''' </summary>
    Public ReadOnly [New] As NewCommand = Nothing                'ファイルメニュー 新規作成ボタン
    Public ReadOnly Open As OpenCommand = Nothing  'ファイルメニュー 開くボタン
    Public ReadOnly Close As CloseCommand = Nothing 'ファイルメニュー 閉じるボタン
    Public ReadOnly Save As SaveCommand = Nothing 'ファイルメニュー 上書き保存ボタン
    Public ReadOnly SaveAs As SaveAsCommand = Nothing          'ファイルメニュー 名前を付けて保存ボタン
    Public ReadOnly ProjectProperty As NewCommand = Nothing             'ファイルメニュー    物件情報
    Public ReadOnly [Exit] As ExitCommand = Nothing                              'ファイルメニュー 終了ボタン

    Public ReadOnly [Option] As OptionCommand = Nothing 'ツールメニュー オプションボタン

    Public ReadOnly HomePage As HomePageCommand = Nothing        'ヘルプメニュー　小会社ページボタン
    Public ReadOnly AgencySearch As AgencySearchCommand = Nothing   'ヘルプメニュー 指定機関検索ボタン
    Public ReadOnly OpenManual As OpenManualCommand = Nothing             'ヘルプメニュー マニュアルボタン
    Public ReadOnly History As HistoryCommand = Nothing                    'ヘルプメニュー　更新履歴
    Public ReadOnly About As AboutCommand = Nothing              'ヘルプメニュー バージョン情報ボタン

    Public ReadOnly Shinsei As ExampleCommand = Nothing              'ヘルプメニュー　申請の手引きボタン
    Public ReadOnly Setumei As ExampleCommand = Nothing              'ヘルプメニュー　設計内容説明書ボタン
    Public ReadOnly Keisai As ExampleCommand = Nothing               'ヘルプメニュー　掲載承諾書ボタン
    Public ReadOnly ZEH As ExampleCommand = Nothing                  'ヘルプメニュー ZEH申請書類ボタン
    Public ReadOnly Reference As ReferenceCommand = Nothing                  'ヘルプメニュー 参考資料ボタン
    Public ReadOnly IndependentReference As IndependentReferenceCommand = Nothing        'ヘルプメニュー 独自評価参考資料ボタン
    Public ReadOnly LongReference As LongReferenceCommand = Nothing          'ヘルプメニュー 長期優良対応住宅の認定参考資料ボタン
    Public ReadOnly ERIENE As ERIENECommand = Nothing          'ヘルプメニュー ERIENE参考資料ボタン

    Public ReadOnly ZoomIn As ZoomCommand = Nothing
    Public ReadOnly ZoomOut As ZoomCommand = Nothing
    Public ReadOnly OutputPDFSinglePage As OutputPDFSinglePageCommand = Nothing

    Public ReadOnly Main_Planning As WorkPageCommand = Nothing
    Public ReadOnly Main_Building As WorkPageCommand = Nothing
    Public ReadOnly Main_Longlife As WorkPageCommand = Nothing

    Public ReadOnly Home As WorkPageCommand = Nothing

    Public ReadOnly Planning_Property As WorkPageCommand = Nothing
    Public ReadOnly Planning_Person As WorkPageCommand = Nothing
    Public ReadOnly Planning_Selection As WorkPageCommand = Nothing
    Public ReadOnly Planning_ReadVerify As WorkPageCommand = Nothing
    Public ReadOnly Planning_Application As WorkPageCommand = Nothing
    Public ReadOnly Planning_Separate As WorkPageCommand = Nothing
    Public ReadOnly Planning_Attorney As WorkPageCommand = Nothing
    Public ReadOnly Planning_Measurement As WorkPageCommand = Nothing
    Public ReadOnly Planning_MeasurementPdf As WorkPageCommand = Nothing
    Public ReadOnly Planning_Description As WorkPageCommand = Nothing
    Public ReadOnly Planning_SubDescription As WorkPageCommand = Nothing

    Public ReadOnly BELS_Planning_Application As WorkPageCommand = Nothing
    Public ReadOnly BELS_Planning_Description As WorkPageCommand = Nothing
    Public ReadOnly BELS_Written_consent As WorkPageCommand = Nothing
    Public ReadOnly BELS_ZeroEnergy_Account As WorkPageCommand = Nothing
    Public ReadOnly BELS_Zeb_Account As WorkPageCommand = Nothing

    Public ReadOnly Construction_Application As WorkPageCommand = Nothing
    Public ReadOnly Construction_Attorney As WorkPageCommand = Nothing
    Public ReadOnly Construction_MeasurementPdf As WorkPageCommand = Nothing

    Public ReadOnly ExcelExport As WorkPageCommand = Nothing

    Public ReadOnly LongTerm_ExamineRequest As WorkPageCommand = Nothing
    Public ReadOnly LongTerm_ExamineAttorney As WorkPageCommand = Nothing
    Public ReadOnly LongTerm_AuthorizedApplication As WorkPageCommand = Nothing
    Public ReadOnly LongTerm_AuthorizedApplicationAttorney As WorkPageCommand = Nothing
    Public ReadOnly LongTerm_Description As WorkPageCommand = Nothing
    Public ReadOnly LongTerm_SubDescription As WorkPageCommand = Nothing
    Public ReadOnly LongTerm_MeasurementPdf As WorkPageCommand = Nothing
    Public ReadOnly LongTerm_ExcelExport As WorkPageCommand = Nothing

    Public ReadOnly OutputPDF As WorkPageCommand = Nothing
    Public ReadOnly OutputXML As WorkPageCommand = Nothing

    Public ReadOnly StartModifyDesign As StartModifyCommand = Nothing
    Public ReadOnly StartModifyConstruction As StartModifyCommand = Nothing
    Public ReadOnly StartModifyLongTerm As StartModifyCommand = Nothing

    ''' <summary>
    ''' Filled once in the constructor and, within this class, only read afterwards by
    ''' GetCommandFromWorkPageKey.
    ''' </summary>
    Protected _workPageCommandCollection As Dictionary(Of WorkPageKeys, Command) = Nothing

    ''' <summary>
    ''' Maps a key to its typed field through Select Case, and keys not listed fall through with
    ''' result Nothing. メイン_設計住宅性能評価 maps to Main_Planning, which the constructor does not assign,
    ''' so it also yields Nothing.
    ''' </summary>
    Public Function GetWorkPageCommandFromWorkPageKey(key As WorkPageKeys) As WorkPageCommand
      Dim result As WorkPageCommand = Nothing
      Select Case key
        Case WorkPageKeys.Home : result = Me.Home
        Case WorkPageKeys.メイン_設計住宅性能評価 : result = Me.Main_Planning
        Case WorkPageKeys.申請者等の概要 : result = Me.Planning_Person
        Case WorkPageKeys.申請物件概要 : result = Me.Planning_Property
        Case WorkPageKeys.建築確認申請物件読込 : result = Me.Planning_ReadVerify
        Case WorkPageKeys.BELS_申請書 : result = Me.BELS_Planning_Application
        Case WorkPageKeys.BELS_設計内容説明書 : result = Me.BELS_Planning_Description
        Case WorkPageKeys.BELS_掲載承諾書 : result = Me.BELS_Written_consent
        Case WorkPageKeys.BELS_ゼロエネ相当計算書 : result = Me.BELS_ZeroEnergy_Account
        Case WorkPageKeys.BELS_ZEB計算書 : result = Me.BELS_Zeb_Account
        Case WorkPageKeys.PDF出力 : result = Me.OutputPDF
        Case WorkPageKeys.申請ファイル作成 : result = Me.OutputXML
        Case WorkPageKeys.変更設計の開始 : result = Me.StartModifyDesign
        Case WorkPageKeys.変更建設の開始 : result = Me.StartModifyConstruction
        Case WorkPageKeys.変更長期の開始 : result = Me.StartModifyLongTerm
      End Select
      Return result
    End Function

    ''' <summary>
    ''' Dictionary-based counterpart that returns the base Command type. A failed TryGetValue yields
    ''' Nothing, as for メイン_設計住宅性能評価, which has no entry.
    ''' </summary>
    Public Function GetCommandFromWorkPageKey(workPageKey As WorkPageKeys) As Command
      Dim result As Command = Nothing
      If _workPageCommandCollection.TryGetValue(workPageKey, result) Then
        Return result
      Else
        Return Nothing
      End If
    End Function
  End Class
End Namespace
