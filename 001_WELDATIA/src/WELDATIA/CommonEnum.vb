' Defines integer keys: TemplateKeys for form templates, plus, in the DocumentObjects namespace,
' the group-creation kind and the keys of the document overview collection. Values are set
' explicitly and grouped in bands of tens or hundreds, so numbering follows the bands rather than
' declaration order.
Namespace WELDATIA
''' <summary>
''' テンプレートキー
''' </summary>
''' <remarks></remarks>
Public Enum TemplateKeys
    ''' <summary>
    ''' None is -1 on each enum here, which keeps it apart from every real key, since those are all
    ''' positive.
    ''' </summary>
    None = -1

    BELS申請書_第一面_一名用 = 10

    BELS申請書_第二面P1 = 30
    BELS申請書_第二面P2 = 31
    '別紙
    BELS申請書_第二面_別紙1 = 40
    BELS申請書_第二面_別紙3 = 50
    BELS申請書_第二面_別紙4 = 60
    BELS申請書_第二面_別紙5 = 65

    BELS申請書_第三面P1 = 70
    BELS申請書_第三面P2 = 71

    ''' <summary>
    ''' P3 is declared before P2 but carries value 82, so by value the fourth-face pages still run
    ''' P1=80, P2=81, P3=82.
    ''' </summary>
    BELS申請書_第四面P1 = 80
    BELS申請書_第四面P3 = 82
    BELS申請書_第四面P2 = 81

    BELS申請書_第五面P1 = 90
    BELS申請書_第五面P2 = 91

    BELS申請書_第六面P1 = 100
    BELS申請書_第六面P2 = 101

    'BELS申込書
    BELS申請書_申込書 = 110
    BELS申請書_申込書通信簿 = 111
    BELS申請書_申込書プレート = 112

    '第四面 参考情報
    BELS申請書_第四面参考情報 = 120
    '第五面 参考情報
    BELS申請書_第五面参考情報 = 160
    '第六面 参考情報
    BELS申請書_第六面参考情報 = 170

    ''' <summary>
    ''' 130 falls numerically between the reference-information keys 120 and 160, even though it is
    ''' declared after 170, so sorting by value places it there.
    ''' </summary>
    BELS申請書_第六面_住戸の関する事項 = 130

    '掲載承諾書第一面　掲載承諾書第二面
    BELS申請書_掲載承諾書_第一面 = 140
    BELS申請書_掲載承諾書_第二面 = 150

    '変更様式1号
    BELS申請書_変更第一面_一名用 = 200
    BELS申請書_変更第一面_二名用 = 210
    BELS申請書_変更第二面 = 230

    '設計内容説明書
    '第一面
    設計内容_住戸_第一面 = 300
    '第二面
    設計内容_住戸_第二面 = 310
    '第三面
    設計内容_住戸_第三面 = 320
    '第四面
    設計内容_住戸_第四面 = 330
    '第五面
    設計内容_住戸_第五面 = 340

    'ゼロエネ
    ゼロエネ計算書_H25コジェネ無 = 500
    ゼロエネ計算書_H25コジェネ有 = 510
    ゼロエネ計算書_H28年基準 = 520
    ゼロエネ計算書_H28年V26基準 = 530

End Enum
End Namespace

Namespace DocumentObjects
''' <summary>
''' Group作成タイプ
''' </summary>
''' <remarks></remarks>
Public Enum GroupCreationTypeKeys
    ''' <summary>
    ''' Only 1 and 2 are real values here, so a default Integer of 0 maps to no member of this enum.
    ''' </summary>
    None = -1

    ''' <summary>
    ''' 新規設計
    ''' </summary>
    ''' <remarks></remarks>
    新規設計 = 1

    ''' <summary>
    ''' 変更設計
    ''' </summary>
    ''' <remarks></remarks>
    変更設計 = 2

End Enum

''' <summary>
''' DocumentOverviewのcollectionkey
''' </summary>
''' <remarks></remarks>
Public Enum DocumentOverviewKeys
    None = -1

    ''' <summary>
    ''' 地名都道府県
    ''' </summary>
    ''' <remarks></remarks>
    地名都道府県 = 310
    ''' <summary>
    ''' 地名市区群
    ''' </summary>
    ''' <remarks></remarks>
    地名市区郡 = 311
    ''' <summary>
    ''' 地名区町村
    ''' </summary>
    ''' <remarks></remarks>
    地名区町村 = 312
    ''' <summary>
    ''' 地名番地
    ''' </summary>
    ''' <remarks></remarks>
    地名番地 = 313

    ''' <summary>
    ''' 温熱環境地域区分
    ''' </summary>
    ''' <remarks></remarks>
    温熱環境地域区分 = 320
    温熱環境地域区分前 = 321

    延べ面積 = 422

    地上 = 520
    地下 = 521

    ''' <summary>
    ''' 構造
    ''' </summary>
    ''' <remarks>ComboBox</remarks>
    構造 = 530
    一部 = 532

    ''' <summary>
    ''' 建物全体
    ''' </summary>
    ''' <remarks>CheckBox</remarks>
    範囲_建物全体 = 540
    ''' <summary>
    ''' 住戸
    ''' </summary>
    ''' <remarks>CheckBox</remarks>
    範囲_評価対象住戸 = 541
    範囲_一戸建ての住宅 = 550
    範囲_共同住宅等の住棟 = 551
    範囲_建築物全体 = 552
    範囲_住戸 = 553
    範囲_フロアによる = 554
    範囲_テナントによる = 555
    範囲_その他部分による = 556
    範囲_フロア階1 = 557
    範囲_フロア階2 = 558
    範囲_フロア階3 = 559
    範囲_フロア階4 = 560
    範囲_フロア階5 = 561
    範囲_テナント階1 = 562
    範囲_テナント階2 = 563
    範囲_テナント階3 = 564
    範囲_テナント階4 = 565
    範囲_テナント階5 = 566
    範囲_その他階1 = 567
    範囲_その他階2 = 568
    範囲_その他階3 = 569
    範囲_その他階4 = 570
    範囲_その他階5 = 571
    範囲_複合の非住宅 = 572
    範囲_複合の住宅 = 573
    範囲_建築物全体の複合 = 574
    範囲_併用住宅 = 575

    申請書別紙_記載する = 620
    申請書別紙_記載しない = 621
    申請書別紙_部数 = 622
    プレート_希望する = 625
    プレート_希望しない = 626

    ZEB_ZEB = 630
    ZEB_Neary = 631
    ZEB_Ready = 632
    ZEB_記載しない = 633

    燃費通信簿_希望する = 635
    燃費通信簿_希望しない = 636

    新築竣工時期 = 638

    ゼロエネ_記載する = 640
    ゼロエネ_記載しない = 641
    ゼロエネ_H25基準コジェネ無 = 642
    ゼロエネ_H25基準コジェネ有 = 643
    ゼロエネ_H28基準 = 644
    ゼロエネ_H28V26基準 = 645
    ゼロエネ_H28V33基準 = 646
    ゼロエネ_全量売電 = 647

    ZEHOriented_都市部狭小地 = 650
    ZEHOriented_多雪地域 = 651

    性能基準 = 700
    仕様基準 = 701
    誘導仕様基準 = 702
    国土交通大臣 = 703
    国土交通大臣_方法 = 704

    ZEH_ZEH = 800
    ZEH_Neary = 801
    ZEH_Oriented = 802
    ZEH_ゼロエネ相当 = 803

    ''' <summary>
    ''' First and Last are aliases of 310 (地名都道府県) and 803 (ZEH_ゼロエネ相当), so Enum.ToString or GetName
    ''' on 310 or 803 may return either name. The 一次エネ keys, 900 to 904, lie above Last, so a range
    ''' from First to Last does not reach them.
    ''' </summary>
    First = 310
    Last = 803

    一次エネ性能基準 = 900
    一次エネ仕様基準 = 901
    一次エネ誘導仕様基準 = 902
    一次エネ国土交通大臣 = 903
    一次エネ国土交通大臣_方法 = 904

End Enum
End Namespace
