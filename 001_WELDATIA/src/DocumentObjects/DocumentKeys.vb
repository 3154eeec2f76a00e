Namespace DocumentObjects
''' <summary>
''' 変更履歴(DocumentAlteration)の項目を示す列挙体
''' </summary>
''' <remarks>保存ファイルには値(整数)で記録されるため、値を変更しないでください。</remarks>
Public Enum DocumentAlterationKeys
    ''' <summary>
    ''' 変更の回数
    ''' </summary>
    設計_回数 = 1
    ''' <summary>
    ''' 住戸に関する事項を変更
    ''' </summary>
    設計_住戸に関する事項を変更 = 2

    BELS_評価書交付番号 = 10
    BELS_評価書交付者 = 11
    BELS_評価書交付年月日 = 12
    BELS_変更の概要1 = 21
    BELS_変更の概要2 = 22
    BELS_変更の概要3 = 23
    BELS_変更の概要4 = 24
    BELS_変更の概要5 = 25

    ZEHマーク_指定評価機関名称 = 30
End Enum

''' <summary>
''' 申請日による様式の区分
''' </summary>
''' <remarks>保存ファイルには値(整数)で記録されます。4 以上は 2024年4月以降の制度です。</remarks>
Public Enum ApplicationDtStyle
    ''' <summary>
    ''' 2022年9月30日以前
    ''' </summary>
    旧基準 = 1
    ''' <summary>
    ''' 2022年10月1日以降
    ''' </summary>
    新基準1 = 2
    ''' <summary>
    ''' 2024年3月末までに申請
    ''' </summary>
    新基準2 = 3
    ''' <summary>
    ''' 2024年4月以降に申請
    ''' </summary>
    新制度2404 = 4
End Enum

''' <summary>
''' 建て方
''' </summary>
''' <remarks>値は申請ファイルの ken (1～4) と同じで、保存ファイルにも値(整数)で記録されます。</remarks>
Public Enum ConstructionMethodKeys
    戸建て住宅 = 1
    共同 = 2
    非住宅 = 3
    複合 = 4
    併用住宅 = 5
End Enum

''' <summary>
''' 補記のグループ
''' </summary>
Public Enum DescriptionGroupKeys
    グループ1 = 1
End Enum

''' <summary>
''' 補記の項目
''' </summary>
Public Enum DescriptionItemKeys
    None = -1
End Enum
End Namespace
