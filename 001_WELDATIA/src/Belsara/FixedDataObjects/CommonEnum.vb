Namespace Belsara.FixedDataObjects

    ''' <summary>
    ''' 建築士事務所とかで使う
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ArchitectQualificationTypeKeys
        ''' <summary>
        ''' Later members count on from None: 一級 = 0, 二級 = 1, 木造 = 2.
        ''' </summary>
        None = -1
        一級
        二級
        木造
    End Enum


    ''' <summary>
    ''' 評価項目
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum AssessItemKeys
        None = -1
        ''' <summary>
        ''' 構造の安定
        ''' </summary>
        ''' <remarks></remarks>
        構造の安定 = 1
        ''' <summary>
        ''' 火災時の安全
        ''' </summary>
        ''' <remarks></remarks>
        火災時の安全 = 2
        ''' <summary>
        ''' 劣化の軽減
        ''' </summary>
        ''' <remarks></remarks>
        劣化の軽減 = 3
        ''' <summary>
        ''' 維持管理
        ''' </summary>
        ''' <remarks></remarks>
        維持管理 = 4
        ''' <summary>
        ''' 更新対策
        ''' </summary>
        ''' <remarks></remarks>
        更新対策 = 5
        ''' <summary>
        ''' 温熱環境
        ''' </summary>
        ''' <remarks></remarks>
        温熱環境 = 6
        ''' <summary>
        ''' 空気環境
        ''' </summary>
        ''' <remarks></remarks>
        空気環境 = 7
        ''' <summary>
        ''' 光視環境
        ''' </summary>
        ''' <remarks></remarks>
        光視環境 = 8
        ''' <summary>
        ''' 高齢者等配慮_専用部分
        ''' </summary>
        ''' <remarks></remarks>
        高齢者_専用 = 9
        ''' <summary>
        ''' 高齢者等配慮_共用部分
        ''' </summary>
        ''' <remarks></remarks>
        高齢者_共用 = 10
        ''' <summary>
        ''' 防犯
        ''' </summary>
        ''' <remarks></remarks>
        防犯 = 11
        ''' <summary>
        ''' 音環境
        ''' </summary>
        ''' <remarks></remarks>
        音環境 = 12
    End Enum

    ''' <summary>
    ''' 構造別に契約金額を設定する際に使うキー
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ConstructionDetailTypeKeys
        ''' <summary>
        ''' 木造 is fixed at 1, so 鉄筋コンクリート造 = 2, 鉄骨造 = 3 and 鉄骨鉄筋コンクリート造 = 4.
        ''' </summary>
        None = -1
        木造 = 1
        鉄筋コンクリート造
        鉄骨造
        鉄骨鉄筋コンクリート造
    End Enum

    ''' <summary>
    ''' DAMでものすごく使う予定（表示するアイテムの選別用）
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum DisplayItemKeys
        ''' <summary>
        ''' None is the only member and equals the enum's default value.
        ''' </summary>
        None = 0
    End Enum

    ''' <summary>
    ''' 地域の区分
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum EnergySavingRegionTypeKeys
        ''' <summary>
        ''' With None = 0, each region's value equals its number, from 地域1 = 1 through 地域8 = 8.
        ''' </summary>
        None = 0
        ''' <summary>
        ''' IからⅧ
        ''' </summary>
        ''' <remarks></remarks>
        地域1
        地域2
        地域3
        地域4
        地域5
        地域6
        地域7
        地域8
    End Enum

    ''' <summary>
    ''' 適合判定機関
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum GovernmentOfficeTypeKeys
        ''' <summary>
        ''' 大臣 = 0, and the governors count on in the same order as PrefectureTypeKeys. Each
        ''' governor is therefore its prefecture's value plus 1, for example 東京都 = 12 and 東京都知事 =
        ''' 13. The last one is 沖縄県知事 = 47.
        ''' </summary>
        None = -1

        ''' <summary>
        ''' 国土交通大臣
        ''' </summary>
        ''' <remarks></remarks>
        大臣 = 0
        北海道知事
        青森県知事
        岩手県知事
        宮城県知事
        秋田県知事
        山形県知事
        福島県知事

        茨城県知事
        栃木県知事
        群馬県知事
        埼玉県知事
        千葉県知事
        東京都知事
        神奈川県知事

        新潟県知事
        富山県知事
        石川県知事
        福井県知事
        山梨県知事
        長野県知事

        岐阜県知事
        静岡県知事
        愛知県知事
        三重県知事

        滋賀県知事
        京都府知事
        大阪府知事
        兵庫県知事
        奈良県知事
        和歌山県知事

        鳥取県知事
        島根県知事
        岡山県知事
        広島県知事
        山口県知事

        徳島県知事
        香川県知事
        愛媛県知事
        高知県知事

        福岡県知事
        佐賀県知事
        長崎県知事
        熊本県知事
        大分県知事
        宮崎県知事

        鹿児島県知事

        沖縄県知事

    End Enum

    ''' <summary>
    ''' 都道府県名を格納するためのもの
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum PrefectureTypeKeys
        ''' <summary>
        ''' Values run from 北海道 = 0 through 沖縄県 = 46. Inserting or reordering a member shifts every
        ''' later value and breaks the plus-one match with GovernmentOfficeTypeKeys.
        ''' </summary>
        None = -1

        北海道
        青森県
        岩手県
        宮城県
        秋田県
        山形県
        福島県

        茨城県
        栃木県
        群馬県
        埼玉県
        千葉県
        東京都
        神奈川県

        新潟県
        富山県
        石川県
        福井県
        山梨県
        長野県

        岐阜県
        静岡県
        愛知県
        三重県

        滋賀県
        京都府
        大阪府
        兵庫県
        奈良県
        和歌山県

        鳥取県
        島根県
        岡山県
        広島県
        山口県

        徳島県
        香川県
        愛媛県
        高知県

        福岡県
        佐賀県
        長崎県
        熊本県
        大分県
        宮崎県

        鹿児島県

        沖縄県

    End Enum

End Namespace
