' Keys for the main screen's work pages, banded by value: Home 1, main evaluations 100s, overview
' and BELS pages 200s, output and change starts 300s, design input 400s, change items 900.
Namespace WELDATIA
''' <summary>
''' メイン画面のWorkPageのCollectionKey
''' </summary>
''' <remarks></remarks>
Public Enum WorkPageKeys

    None = -1
    Home = 1

    メイン_設計住宅性能評価 = 100
    メイン_建設住宅性能評価 = 101
    メイン_長期優良住宅 = 102

    申請物件概要 = 200
    申請者等の概要 = 201
    建築確認申請物件読込 = 202

    BELS_申請書 = 240
    BELS_設計内容説明書 = 241
    BELS_掲載承諾書 = 242
    BELS_ゼロエネ相当計算書 = 243
    BELS_ZEB計算書 = 244
    BELS_申込書 = 245

    PDF出力 = 300
    申請ファイル作成 = 301

    変更設計の開始 = 302
    変更建設の開始 = 303
    変更長期の開始 = 304

    '設計入力
    設計住戸仕様入力 = 400
    設計外皮計算入力 = 401
    設計内観計算入力 = 402
    設計一次エネ計算入力 = 403

    '新築　変更
    変更項目 = 900

End Enum
End Namespace
