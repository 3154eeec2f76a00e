' Fills the design-document fields of second-page attachments 4 and 5 and of the third page by
' copying values from the document's application summary, overview and properties through
' SetValue. The two attachment methods copy data straight across for three designers and three
' construction contractors. The third-page method also joins address parts, trims the area value
' and splits completion dates into year, month, day, a day checkbox and a period. The date logic
' first reads design values already stored through GetValue, so its outcome depends on what
' earlier runs or the user left in those keys. For the new-build date it also relies on fpCngYmd
' to turn an eight-digit overview date into a short date string.
Namespace DocumentObjects
    Partial Public Class DocumentTemplateWorkPageDesign
        Inherits SimpleDocumentBase

        ''' <summary>
        ''' Copies three designers. Each gets a qualification, registration and number, kana and
        ''' name split over an upper line (company) and a lower line (person), a postal code, an
        ''' address and a phone number; three lines of other items follow. Each target key is
        ''' overwritten with whatever the summary returns, so anything typed straight into these
        ''' design keys is replaced whenever this method runs.
        ''' </summary>
        Private Sub SyncDesignApplicationReport2_Separate4()
            ' k1 is a scratch buffer reused for every field; each block assigns it afresh before
            ' writing, except the address blocks, which build it up with &=.
            Dim k1 As String = ""

            ' 第二面別紙4：設計者
            ' 設計者①
            ' 資格:建築士
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士資格)
            ' The three qualification parts (architect class, registration, number) are kept as
            ' separate design keys rather than joined, so the form can place each in its own box.
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_資格_建築士, k1)

            ' 資格:登録
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士登録)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_資格_登録, k1)

            ' 資格:号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_資格_号, k1)

            ' 氏名又は名称のフリガナ
            ' フリガナ（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_会社名カナ)
            ' Kana and names follow the same upper/lower split: the company value goes on the
            ' upper line and the personal value on the lower line, even when one of them is empty.
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_氏名又は名称のフリガナ_上段, k1)

            ' フリガナ（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_氏名又は名称のフリガナ_下段, k1)

            ' 氏名又は名称
            ' 名称（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_会社名)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_氏名又は名称_上段, k1)

            ' 名称（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_氏名)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_氏名又は名称_下段, k1)

            ' 郵便番号
            k1 = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_郵便番号))
            ' The postal code is the only designer field passed through reformPostalCode before it
            ' is stored; every other field is copied exactly as read.
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_郵便番号, k1)

            ' 所在地
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_都道府県)
            ' Address parts are concatenated with no separator, so any spacing the form needs must
            ' already be in the stored prefecture, city/county and ward/town values.
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_市区郡)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_区町村)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_所在地_上段, k1)
            ' k1 is reassigned here rather than appended, so the lower address line holds only the
            ' street number and the upper line keeps everything before it.
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_番地)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_所在地_下段, k1)

            ' 電話番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者1_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者1_電話番号, k1)

            ' 設計者②
            ' 資格:建築士
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士資格)
            ' Designers 2 and 3 repeat the designer-1 block key for key; adding or renaming a
            ' field means changing all three blocks to keep the rows aligned on the form.
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_資格_建築士, k1)

            ' 資格:登録
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士登録)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_資格_登録, k1)

            ' 資格:号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_資格_号, k1)

            ' 氏名又は名称のフリガナ
            ' フリガナ（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_会社名カナ)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_氏名又は名称のフリガナ_上段, k1)

            ' フリガナ（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_氏名又は名称のフリガナ_下段, k1)

            ' 氏名又は名称
            ' 名称（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_会社名)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_氏名又は名称_上段, k1)

            ' 名称（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_氏名)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_氏名又は名称_下段, k1)

            ' 郵便番号
            k1 = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_郵便番号))
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_郵便番号, k1)

            ' 所在地
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_都道府県)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_市区郡)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_区町村)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_所在地_上段, k1)
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_番地)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_所在地_下段, k1)

            ' 電話番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者2_電話番号, k1)

            ' 設計者③
            ' 資格:建築士
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士資格)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_資格_建築士, k1)

            ' 資格:登録
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士登録)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_資格_登録, k1)

            ' 資格:号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_資格_号, k1)

            ' 氏名又は名称のフリガナ
            ' フリガナ（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_会社名カナ)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_氏名又は名称のフリガナ_上段, k1)

            ' フリガナ（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_氏名又は名称のフリガナ_下段, k1)

            ' 氏名又は名称
            ' 名称（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_会社名)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_氏名又は名称_上段, k1)

            ' 名称（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_氏名)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_氏名又は名称_下段, k1)

            ' 郵便番号
            k1 = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_郵便番号))
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_郵便番号, k1)

            ' 所在地
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_都道府県)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_市区郡)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_区町村)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_所在地_上段, k1)
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_番地)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_所在地_下段, k1)

            ' 電話番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙4_設計者3_電話番号, k1)

            ' その他必要な事項等
            ' 項目１
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1)
            ' The three other-items lines belong to the whole attachment, not to any one designer,
            ' and summary item N maps to form line N.
            SetValue(DocumentDesignKeys.第二面別紙4_その他必要な情報_1行目, k1)

            ' 項目２
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等2)
            SetValue(DocumentDesignKeys.第二面別紙4_その他必要な情報_2行目, k1)

            ' 項目３
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3)
            SetValue(DocumentDesignKeys.第二面別紙4_その他必要な情報_3行目, k1)
        End Sub

        ''' <summary>
        ''' Uses the same copy pattern as the designer attachment, here for three construction
        ''' contractors, with a construction-business permit and permit number in place of the
        ''' architect qualification. All three rows are written unconditionally, so empty summary
        ''' rows overwrite any values stored before.
        ''' </summary>
        Private Sub SyncDesignApplicationReport2_Separate5()
            Dim k1 As String = ""

            ' 第二面別紙5：工事施工者
            ' 工事施工者①
            ' 氏名又は名称のフリガナ
            ' フリガナ（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_会社名カナ)
            ' Kana and names use the same company-upper, person-lower split as the designer
            ' attachment.
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_氏名又は名称のフリガナ_上段, k1)

            ' フリガナ（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_氏名又は名称のフリガナ_下段, k1)

            ' 氏名又は名称
            ' 名称（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_会社名)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_氏名又は名称_上段, k1)

            ' 名称（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_氏名)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_氏名又は名称_下段, k1)

            ' 建設業の許可
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_建設業の許可, k1)

            ' 建設業の許可番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録番号)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_建設業の許可番号, k1)

            ' 郵便番号
            k1 = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_郵便番号))
            ' As with designers, only the postal code is reformatted; the permit type and number
            ' are copied as read.
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_郵便番号, k1)

            ' 所在地（住所）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_都道府県)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_市区郡)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_区町村)
            ' The upper address line joins prefecture, city/county and ward/town with no
            ' separator; the lower line gets the street number by itself.
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_住所_上段, k1)

            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_番地)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_住所_下段, k1)

            ' 電話番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者1_電話番号, k1)

            ' 工事施工者②
            ' 氏名又は名称のフリガナ
            ' フリガナ（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_会社名カナ)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_氏名又は名称のフリガナ_上段, k1)

            ' フリガナ（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_氏名又は名称のフリガナ_下段, k1)

            ' 氏名又は名称
            ' 名称（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_会社名)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_氏名又は名称_上段, k1)

            ' 名称（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_氏名)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_氏名又は名称_下段, k1)

            ' 建設業の許可
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_建設業の許可, k1)

            ' 建設業の許可番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録番号)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_建設業の許可番号, k1)

            ' 郵便番号
            k1 = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_郵便番号))
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_郵便番号, k1)

            ' 所在地（住所）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_都道府県)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_市区郡)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_区町村)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_住所_上段, k1)
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_番地)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_住所_下段, k1)

            ' 電話番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者2_電話番号, k1)

            ' 工事施工者③
            ' 氏名又は名称のフリガナ
            ' フリガナ（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_会社名カナ)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_氏名又は名称のフリガナ_上段, k1)

            ' フリガナ（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_氏名又は名称のフリガナ_下段, k1)

            ' 氏名又は名称
            ' 名称（上段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_会社名)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_氏名又は名称_上段, k1)

            ' 名称（下段）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_氏名)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_氏名又は名称_下段, k1)

            ' 建設業の許可
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_建設業の許可, k1)

            ' 建設業の許可番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録番号)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_建設業の許可番号, k1)

            ' 郵便番号
            k1 = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_郵便番号))
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_郵便番号, k1)

            ' 所在地（住所）
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_都道府県)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_市区郡)
            k1 &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_区町村)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_住所_上段, k1)
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_番地)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_住所_下段, k1)

            ' 電話番号
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙5_工事施工者3_電話番号, k1)

            ' その他必要な事項等
            ' 項目１
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1)
            ' These three lines are shared by all contractors and map summary item N to form line
            ' N.
            SetValue(DocumentDesignKeys.第二面別紙5_その他必要な情報_1行目, k1)

            ' 項目２
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等2)
            SetValue(DocumentDesignKeys.第二面別紙5_その他必要な情報_2行目, k1)

            ' 項目３
            k1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3)
            SetValue(DocumentDesignKeys.第二面別紙5_その他必要な情報_3行目, k1)
        End Sub

        ''' <summary>
        ''' Fills the third page: site location, area value, use and scope flags, building name,
        ''' floor counts, structure, floor area, and the new-build and renovation completion dates.
        ''' The use and scope flags are set to True on every call, whatever the overview holds. The
        ''' date sections keep split year/month values that are already filled in and derive them
        ''' only when those are blank.
        ''' </summary>
        Private Sub SyncBelsApplicationReport3_1()

            Dim k1 As String = ""

            ' 所在地(敷地の位置）
            k1 = _document.Overview.GetValue(DocumentOverviewKeys.地名都道府県)
            ' The site location is a single line made of prefecture, city/county, ward/town and
            ' street number joined with no separators, unlike the two-line addresses in the
            ' attachments.
            k1 &= _document.Overview.GetValue(DocumentOverviewKeys.地名市区郡)
            k1 &= _document.Overview.GetValue(DocumentOverviewKeys.地名区町村)
            k1 &= _document.Overview.GetValue(DocumentOverviewKeys.地名番地)
            SetValue(DocumentDesignKeys.第三面_所在地, k1)

            ' 地域区分
            Dim area = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
            ' Only the first character is kept; for example '7X' becomes '7'. VB's string <>
            ' treats Nothing as equal to "", so a Nothing value skips Substring and is stored as
            ' is.
            If area <> "" Then
                area = area.Substring(0, 1)
            End If
            SetValue(DocumentDesignKeys.第三面_地域区分, area)

            ' 用途 戸建て住宅用（該当する場合○）
            SetValue(DocumentDesignKeys.第三面_用途_戸建, True)

            ' 建築物の名称
            k1 = _document.Properties.SubjectName
            ' The building name comes from the document properties, not from the overview.
            SetValue(DocumentDesignKeys.第三面_名称, k1)

            ' 地上階数
            k1 = _document.Overview.GetValue(DocumentOverviewKeys.地上)
            ' Floor counts, structure and area are copied as strings with no numeric check, so
            ' whatever text the overview holds reaches the form.
            SetValue(DocumentDesignKeys.第三面_地上階数, k1)

            ' 地下階数
            k1 = _document.Overview.GetValue(DocumentOverviewKeys.地下)
            SetValue(DocumentDesignKeys.第三面_地下階数, k1)

            ' 構造
            k1 = _document.Overview.GetValue(DocumentOverviewKeys.構造)
            SetValue(DocumentDesignKeys.第三面_構造, k1)

            ' 構造（一部）
            k1 = _document.Overview.GetValue(DocumentOverviewKeys.一部)
            SetValue(DocumentDesignKeys.第三面_構造一部, k1)

            ' 延べ面積
            k1 = _document.Overview.GetValue(DocumentOverviewKeys.延べ面積)
            SetValue(DocumentDesignKeys.第三面_延べ面積, k1)

            ' 新築・竣工時期（年、月、日+期間）
            k1 = GetValue(DocumentDesignKeys.第三面_新築竣工時期_年) & GetValue(DocumentDesignKeys.第三面_新築竣工時期_月)
            ' If the split year or month is already filled, k1 is cleared so that nothing is
            ' derived again and the existing split values stand. A source date is looked up only
            ' when both are empty.
            If k1.Length = 0 Then
                k1 = GetValue(DocumentDesignKeys.第三面_新築竣工時期)
                ' An overview date that fpCngYmd accepts takes priority over the stored combined
                ' value. For example, '20240315' is rewritten to the current culture's short date
                ' (such as 2024/03/15 under a Japanese culture) and becomes k1; otherwise k1 keeps
                ' the stored combined value.
                Dim newDate As String = _document.Overview.GetValue(DocumentOverviewKeys.新築竣工時期)
                If fpCngYmd(newDate) = True Then
                    k1 = newDate
                End If
            Else
                k1 = String.Empty
            End If
            If k1.Length > 0 Then
                Dim dCngDate As Date = Date.MinValue
                ' A complete date fills year, month and day, ticks the day checkbox and sets the
                ' period to the day marker.
                If IsDate(k1) Then
                    dCngDate = CType(k1, Date)
                    SetValue(DocumentDesignKeys.第三面_新築竣工時期_年, dCngDate.Year)
                    SetValue(DocumentDesignKeys.第三面_新築竣工時期_月, dCngDate.Month)
                    SetValue(DocumentDesignKeys.第三面_新築竣工時期_日Chk, True)
                    SetValue(DocumentDesignKeys.第三面_新築竣工時期_日, dCngDate.Day)
                    SetValue(DocumentDesignKeys.第三面_新築竣工時期_期間, "日")
                Else
                    ' A value whose 9th character (1-based InStr) is '旬' is read as a month plus a
                    ' ten-day period. For '2024/03上旬', the first seven characters '2024/03'
                    ' convert under the current culture to 1 March 2024, so day is stored as 1,
                    ' the checkbox is cleared and the last two characters '上旬' become the period.
                    ' A value matching neither shape leaves every split field untouched.
                    If InStr(k1, "旬", CompareMethod.Binary) = 9 Then
                        dCngDate = CType(Left(k1, 7), Date)
                        SetValue(DocumentDesignKeys.第三面_新築竣工時期_年, dCngDate.Year)
                        SetValue(DocumentDesignKeys.第三面_新築竣工時期_月, dCngDate.Month)
                        SetValue(DocumentDesignKeys.第三面_新築竣工時期_日Chk, False)
                        SetValue(DocumentDesignKeys.第三面_新築竣工時期_日, dCngDate.Day)
                        SetValue(DocumentDesignKeys.第三面_新築竣工時期_期間, Right(k1, 2))
                    End If
                End If
            Else
                ' With nothing to parse, only the checkbox is brought into line with the stored
                ' fields: a filled day means a day-precise date (checkbox on, period set to the
                ' day marker); otherwise a filled period means a ten-day period (checkbox off);
                ' otherwise the checkbox defaults to on. Comparing with bBool, which is True, just
                ' yields the length test itself.
                Dim bBool As Boolean = True
                Dim IsJpn As Boolean = (bBool = (GetValue(DocumentDesignKeys.第三面_新築竣工時期_日).Length <> 0))
                Dim IsInp As Boolean
                If IsJpn = True Then
                    SetValue(DocumentDesignKeys.第三面_新築竣工時期_日Chk, True)
                    SetValue(DocumentDesignKeys.第三面_新築竣工時期_期間, "日")
                Else
                    IsInp = (bBool = (GetValue(DocumentDesignKeys.第三面_新築竣工時期_期間).Length <> 0))
                    If IsInp = True Then
                        SetValue(DocumentDesignKeys.第三面_新築竣工時期_日Chk, False)
                    Else
                        SetValue(DocumentDesignKeys.第三面_新築竣工時期_日Chk, True)
                    End If
                End If
            End If

            ' 改修後の竣工時期（年、月、日+期間）
            If _document.Properties.ApplicationDtStyle.Equals(ApplicationDtStyle.新制度2404) = False Then
                ' Outside the 新制度2404 style, only the year field stops re-derivation. A stored
                ' combined value is split only when it is a complete date; no checkbox or period
                ' is written, and values with '旬' are ignored.
                k1 = GetValue(DocumentDesignKeys.第三面_改修竣工時期_年)
                If k1.Length = 0 Then
                    k1 = GetValue(DocumentDesignKeys.第三面_改修竣工時期)
                    If k1.Length > 0 Then
                        Dim dCngDate As Date = Date.MinValue
                        If IsDate(k1) Then
                            dCngDate = CType(k1, Date)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_年, dCngDate.Year)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_月, dCngDate.Month)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日, dCngDate.Day)
                        End If
                    End If
                End If
            Else
                ' Under 新制度2404, the renovation date follows the same rules as the new-build date
                ' above: filled year or month blocks re-derivation, full dates and 9th-character
                ' '旬' values are split, and otherwise the checkbox is reconciled. The one
                ' difference is that there is no overview fallback through fpCngYmd.
                k1 = GetValue(DocumentDesignKeys.第三面_改修竣工時期_年) & GetValue(DocumentDesignKeys.第三面_改修竣工時期_月)
                If k1.Length = 0 Then
                    k1 = GetValue(DocumentDesignKeys.第三面_改修竣工時期)
                Else
                    k1 = String.Empty
                End If
                If k1.Length > 0 Then
                    Dim dCngDate As Date = Date.MinValue
                    If IsDate(k1) Then
                        dCngDate = CType(k1, Date)
                        SetValue(DocumentDesignKeys.第三面_改修竣工時期_年, dCngDate.Year)
                        SetValue(DocumentDesignKeys.第三面_改修竣工時期_月, dCngDate.Month)
                        SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, True)
                        SetValue(DocumentDesignKeys.第三面_改修竣工時期_日, dCngDate.Day)
                        SetValue(DocumentDesignKeys.第三面_改修竣工時期_期間, "日")
                    Else
                        If InStr(k1, "旬", CompareMethod.Binary) = 9 Then
                            dCngDate = CType(Left(k1, 7), Date)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_年, dCngDate.Year)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_月, dCngDate.Month)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, False)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日, dCngDate.Day)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_期間, Right(k1, 2))
                        End If
                    End If
                Else
                    ' Same reconciliation as for the new-build date: a filled day wins, then a
                    ' filled period clears the checkbox, and an empty pair defaults the checkbox
                    ' to on.
                    Dim bBool As Boolean = True
                    Dim IsJpn As Boolean = (bBool = (GetValue(DocumentDesignKeys.第三面_改修竣工時期_日).Length <> 0))
                    Dim IsInp As Boolean
                    If IsJpn = True Then
                        SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, True)
                        SetValue(DocumentDesignKeys.第三面_改修竣工時期_期間, "日")
                    Else
                        IsInp = (bBool = (GetValue(DocumentDesignKeys.第三面_改修竣工時期_期間).Length <> 0))
                        If IsInp = True Then
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, False)
                        Else
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, True)
                        End If
                    End If
                End If
            End If

            ' 対象範囲 戸建て住宅（該当する場合○）
            SetValue(DocumentDesignKeys.第三面_対象範囲_戸建, True)

        End Sub

        ''' <summary>
        ''' Returns True only for an eight-character string that DateTime.ParseExact accepts as
        ''' yyyyMMdd. Because sData is ByRef, on success the caller's variable is replaced with the
        ''' date's short date string in the current culture, since the provider is Nothing. Any
        ''' other length returns False without parsing.
        ''' </summary>
        Private Function fpCngYmd(ByRef sData As String) As Boolean
            Dim fpWork = False

            ' The empty Then branch sends wrong-length input straight to the False return; for
            ' example, '2024315' (seven characters) is never parsed.
            If sData.Length <> 8 Then
            Else
                Dim fpYmdFormat As String = "yyyyMMdd"

                Try
                    ' A string of the right length that is not a valid date, such as '20241345',
                    ' throws here; the empty Catch swallows it, so the function returns False and
                    ' sData keeps its original text.
                    Dim fpDateTime As DateTime = DateTime.ParseExact(sData, fpYmdFormat, Nothing)
                    ' sData is reassigned only after a successful parse, so a failure never leaves
                    ' the caller's value partly converted.
                    sData = fpDateTime.ToShortDateString()
                    fpWork = True
                Catch ex As Exception
                End Try
            End If

            Return fpWork

        End Function

    End Class

End Namespace
