' Builds a second-level menu in DataGridView2 from the category chosen in DataGridView1. enter1
' reads the caption in the first cell of DataGridView1's current row and clears DataGridView2. It
' then adds a caption/value row for each item of that category and stores a category number in
' badaramad. Which items appear depends on system_daramad, system_daryaft, set_narmafzar.NoeMali
' and noe_form, so one caption can yield different lists. Option Compare Text makes every caption
' and noe_form comparison below a text-mode comparison instead of a binary one.
Option Compare Text

Partial Public Class Frm_tarif_karbar_mali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires DataGridView1 to have a current row, because every test reads
    ''' DataGridView1.CurrentRow.Cells(0).Value without a Nothing check. The tests are separate If
    ''' blocks, not ElseIf, so every condition is checked on each call. The captions within a branch
    ''' differ, so at most one block per branch adds rows.
    ''' </summary>
    Private Sub enter1()
        ' Clearing first means the grid shows only the newly chosen category; without it, the
        ' previous category's items would stay above the new ones. The test counts displayed rows,
        ' with True including partly visible ones.
        If DataGridView2.DisplayedRowCount(True) > 0 Then DataGridView2.Rows.Clear()

        ' The income block runs regardless of the three NoeMali/system_daryaft branches below. Its
        ' caption "درآمد" matches none of their captions, so its items never mix with theirs.
        If system_daramad = True Then
            If DataGridView1.CurrentRow.Cells(0).Value = "درآمد" Then

                ' Example: with system_daramad True and "درآمد" chosen, four rows are added,
                ' pairing each caption with daramad, fish, morordaramad and RizDaramad, and
                ' badaramad becomes 15. Unlike the other blocks, this one leaves DataGridView2's
                ' current row selected.
                DataGridView2.Rows.Add("ثبت درآمد", daramad)
                DataGridView2.Rows.Add("ثبت فیش", fish)
                DataGridView2.Rows.Add("مرور درآمد", morordaramad)
                DataGridView2.Rows.Add("ریز درآمد درآمد", RizDaramad)
                badaramad = 15
            End If
        End If

        ' This is the first of three mutually exclusive branches. Nonzero NoeMali with
        ' system_daryaft True gives the fullest menu, including budget entry, document operations,
        ' budget reports, the checkbook report and the receipts category.
        If set_narmafzar.NoeMali <> 0 And system_daryaft = True Then
            If DataGridView1.CurrentRow.Cells(0).Value = "اطلاعات پایه" Then

                ' Rows.Add fills the first column with the caption and the second with the paired
                ' field's value. A caption is paired with the same field in every branch, for
                ' example "مدیریت سال مالی" always with a2.
                DataGridView2.Rows.Add("مدیریت سال مالی", a2)
                DataGridView2.Rows.Add("تعریف سرفصل", a4)
                DataGridView2.Rows.Add("تعریف حساب وابسته", a5)
                DataGridView2.Rows.Add("تعریف شرح ثابت", a6)
                DataGridView2.Rows.Add("تنظیمات", a35)
                DataGridView2.Rows.Add("تعریف دسته چک", a37)
                DataGridView2.Rows.Add("تعریف بانکها", bank)
                ' Clears the highlight on the grid's current row so that no sub-item appears
                ' chosen in advance. This needs rows to exist, and each block adds at least one
                ' row before this line, so CurrentRow is set here.
                DataGridView2.CurrentRow.Selected = False
                ' Each caption gets the same badaramad number in every branch: 1 basic data, 2
                ' budget entry, 3 documents, 4 users, 6 document operations, 7 document reports, 8
                ' budget reports, 9 ledgers, 10 trial balances, 11 checkbooks, 12 user reports, 13
                ' receipts, 14 tools, and 15 income above. Code that reads badaramad therefore
                ' does not need to know which branch ran. The value 5 is never assigned here.
                badaramad = 1

            End If
            If DataGridView1.CurrentRow.Cells(0).Value = "ثبت بودجه" Then
                DataGridView2.Rows.Add("ثبت بودجه مصوب", a7)
                DataGridView2.Rows.Add("ثبت متمم بودجه", a8)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 2

            End If
            If DataGridView1.CurrentRow.Cells(0).Value = "ثبت اسناد" Then

                DataGridView2.Rows.Add("سند حسابداری", a9)
                DataGridView2.Rows.Add("بستن حسابهای موقت", a10)
                DataGridView2.Rows.Add("سند افتتاحیه", a11)
                DataGridView2.Rows.Add("سند اختتامیه", a36)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 3

            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "کاربران" Then
                DataGridView2.Rows.Add("تغییر رمز کاربر", a12)
                DataGridView2.Rows.Add("تعریف کاربر", a13)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 4

            End If



            ' The five document-operation items appear only where NoeMali is nonzero.
            If DataGridView1.CurrentRow.Cells(0).Value = "عملیات اسناد" Then

                DataGridView2.Rows.Add("کنترل اسناد", a17)
                DataGridView2.Rows.Add("ثبت اسناد", a18)
                DataGridView2.Rows.Add("برگشت ثبت اسناد", a19)
                DataGridView2.Rows.Add("درج سند خالی", a39)

                DataGridView2.Rows.Add("شماره گذاری مجدد اسناد", a40)


                DataGridView2.CurrentRow.Selected = False
                badaramad = 6
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات اسناد" Then
                DataGridView2.Rows.Add("مرور اسناد", a20)
                DataGridView2.Rows.Add("گزارش اسناد", a21)
                DataGridView2.Rows.Add("چاپ اسناد", a22)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 7

            End If
            If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات بودجه" Then
                ' Budget reports are offered only when noe_form is "mali_shardari". For any other
                ' form type the grid stays empty after the clear, and badaramad keeps whatever
                ' value it held before this call.
                If noe_form = "mali_shardari" Then
                    DataGridView2.Rows.Add("دفتر اعتبارات", a23)
                    DataGridView2.Rows.Add("تفریغ بودجه", a24)
                    DataGridView2.Rows.Add("آمار دآمد و هزینه", a25)
                    DataGridView2.Rows.Add("عملکرد  درآمد و هزینه", a42)

                    DataGridView2.CurrentRow.Selected = False
                    badaramad = 8
                End If
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دفاتر" Then

                DataGridView2.Rows.Add("دفتر روزنامه", a26)
                DataGridView2.Rows.Add("دفتر کل", a27)
                DataGridView2.Rows.Add("دفتر معین", a28)
                DataGridView2.Rows.Add("دفتر تفصیلی", a29)
                DataGridView2.Rows.Add("دفتر حساب وابسته", a30)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 9
            End If
            ' Six trial-balance items: a31 to a34 plus taraz_hasab_v and taraz_j. The same six
            ' appear in all three branches.
            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش تراز آزمایشی" Then
                DataGridView2.Rows.Add("تراز کل", a31)
                DataGridView2.Rows.Add("تراز معین", a32)
                DataGridView2.Rows.Add("تراز تفصیلی", a33)
                DataGridView2.Rows.Add("تراز حسابهای وابسته", a34)
                DataGridView2.Rows.Add("تراز حساب وابسته", taraz_hasab_v)

                DataGridView2.Rows.Add("تراز جامع", taraz_j)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 10
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دسته چکها" Then
                DataGridView2.Rows.Add("مرور دسته چک", a38)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 11

            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش کاربران" Then
                DataGridView2.Rows.Add("گزارش عملکرد کاربران", a41)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 12

            End If

            ' The receipts category has eleven items and exists only in the two branches where
            ' system_daryaft is True.
            If DataGridView1.CurrentRow.Cells(0).Value = "دریافت" Then


                DataGridView2.Rows.Add("دریافت", daryaft)
                DataGridView2.Rows.Add("نقد و واگذاری اسناد دریافتنی", nage)
                DataGridView2.Rows.Add("وصول و برگشتی اسناد دریافتنی", vosol)
                DataGridView2.Rows.Add("عودت و حقوقی کردن اسناد دریافتنی", odat)
                DataGridView2.Rows.Add("اول دوره اسناد دریافتنی نزد صندوق", aval_sandog)
                DataGridView2.Rows.Add("اول دوره اسناد دریافتنی نزد بانک", aval_bank)
                DataGridView2.Rows.Add("اول دوره اسناد دریافتنی برگشتی", aval_bargashti)
                DataGridView2.Rows.Add("گزارش سررسید اسناد دریافتنی", sarrasid)
                DataGridView2.Rows.Add("دفتر اسناد دریافتنی", asnad_daryafti)
                DataGridView2.Rows.Add("گزارش شورا", gozaresh_shora)
                DataGridView2.Rows.Add("اسناد به تفکیک حالت", asnad_batafkik)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 13
            End If


            ' The three tool items are the same in all three branches.
            If DataGridView1.CurrentRow.Cells(0).Value = "امکانات" Then

                DataGridView2.Rows.Add("بازکردن قفل شبکه", gofl_shabake)
                DataGridView2.Rows.Add("تعویض کد حسابها", tavizcode)
                DataGridView2.Rows.Add("کپی کد حسابها", copycode)
                DataGridView2.CurrentRow.Selected = False


                badaramad = 14
            End If

        End If


        ' With NoeMali equal to 0 the menu shrinks. Budget entry, document operations, document
        ' and budget reports, and the checkbook report are absent. Basic data has six items (no
        ' a37), and documents has three (no a9).
        If set_narmafzar.NoeMali = 0 And system_daryaft = True Then
            If DataGridView1.CurrentRow.Cells(0).Value = "اطلاعات پایه" Then
                ' Same as the first branch's basic-data list minus the a37 checkbook row, so
                ' "تعریف بانکها" moves up to sixth place.
                DataGridView2.Rows.Add("مدیریت سال مالی", a2)
                DataGridView2.Rows.Add("تعریف سرفصل", a4)
                DataGridView2.Rows.Add("تعریف حساب وابسته", a5)
                DataGridView2.Rows.Add("تعریف شرح ثابت", a6)
                DataGridView2.Rows.Add("تنظیمات", a35)
                DataGridView2.Rows.Add("تعریف بانکها", bank)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 1
            End If
            ' badaramad is still 3 even though the first item, a9, is missing, so code that relies
            ' on the number sees the same category with fewer items.
            If DataGridView1.CurrentRow.Cells(0).Value = "ثبت اسناد" Then
                DataGridView2.Rows.Add("بستن حسابهای موقت", a10)
                DataGridView2.Rows.Add("سند افتتاحیه", a11)
                DataGridView2.Rows.Add("سند اختتامیه", a36)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 3
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "کاربران" Then
                DataGridView2.Rows.Add("تغییر رمز کاربر", a12)
                DataGridView2.Rows.Add("تعریف کاربر", a13)
                DataGridView2.CurrentRow.Selected = False

                badaramad = 4

            End If
            ' The ledger, trial-balance, users, user-report and tool lists in this branch match
            ' the first branch item for item.
            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دفاتر" Then

                DataGridView2.Rows.Add("دفتر روزنامه", a26)
                DataGridView2.Rows.Add("دفتر کل", a27)
                DataGridView2.Rows.Add("دفتر معین", a28)
                DataGridView2.Rows.Add("دفتر تفصیلی", a29)
                DataGridView2.Rows.Add("دفتر حساب وابسته", a30)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 9
            End If
            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش تراز آزمایشی" Then
                DataGridView2.Rows.Add("تراز کل", a31)
                DataGridView2.Rows.Add("تراز معین", a32)
                DataGridView2.Rows.Add("تراز تفصیلی", a33)
                DataGridView2.Rows.Add("تراز حسابهای وابسته", a34)
                DataGridView2.Rows.Add("تراز حساب وابسته", taraz_hasab_v)

                DataGridView2.Rows.Add("تراز جامع", taraz_j)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 10
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش کاربران" Then
                DataGridView2.Rows.Add("گزارش عملکرد کاربران", a41)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 12

            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "دریافت" Then


                DataGridView2.Rows.Add("دریافت", daryaft)
                DataGridView2.Rows.Add("نقد و واگذاری اسناد دریافتنی", nage)
                DataGridView2.Rows.Add("وصول و برگشتی اسناد دریافتنی", vosol)
                ' The caption is shorter than in the first branch, but the row still carries odat,
                ' so only the visible text differs.
                DataGridView2.Rows.Add("عودت اسناد دریافتنی", odat)
                DataGridView2.Rows.Add("اول دوره اسناد دریافتنی نزد صندوق", aval_sandog)
                DataGridView2.Rows.Add("اول دوره اسناد دریافتنی نزد بانک", aval_bank)
                DataGridView2.Rows.Add("اول دوره اسناد دریافتنی برگشتی", aval_bargashti)
                DataGridView2.Rows.Add("گزارش سررسید اسناد دریافتنی", sarrasid)
                DataGridView2.Rows.Add("دفتر اسناد دریافتنی", asnad_daryafti)
                DataGridView2.Rows.Add("گزارش شورا", gozaresh_shora)
                DataGridView2.Rows.Add("اسناد به تفکیک حالت", asnad_batafkik)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 13
            End If


            If DataGridView1.CurrentRow.Cells(0).Value = "امکانات" Then

                DataGridView2.Rows.Add("بازکردن قفل شبکه", gofl_shabake)
                DataGridView2.Rows.Add("تعویض کد حسابها", tavizcode)
                DataGridView2.Rows.Add("کپی کد حسابها", copycode)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 14

            End If


        End If


        ' Nonzero NoeMali without receipts gives the first branch's menu minus the receipts
        ' category. When NoeMali is 0 and system_daryaft is False, none of the three branches
        ' applies, so only the income block can fill the grid.
        If set_narmafzar.NoeMali <> 0 And system_daryaft = False Then

            If DataGridView1.CurrentRow.Cells(0).Value = "اطلاعات پایه" Then

                ' For noe_form "dehyari", an a1 row is added before the others so it heads the
                ' basic-data list. Basic data then has eight items here instead of seven.
                If noe_form = "dehyari" Then
                    DataGridView2.Rows.Add("مدیریت دهیاری", a1)

                End If

                DataGridView2.Rows.Add("مدیریت سال مالی", a2)
                DataGridView2.Rows.Add("تعریف سرفصل", a4)
                DataGridView2.Rows.Add("تعریف حساب وابسته", a5)
                DataGridView2.Rows.Add("تعریف شرح ثابت", a6)
                DataGridView2.Rows.Add("تنظیمات", a35)
                DataGridView2.Rows.Add("تعریف دسته چک", a37)
                DataGridView2.Rows.Add("تعریف بانکها", bank)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 1

            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "ثبت بودجه" Then
                DataGridView2.Rows.Add("ثبت بودجه مصوب", a7)
                DataGridView2.Rows.Add("ثبت متمم بودجه", a8)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 2

            End If
            If DataGridView1.CurrentRow.Cells(0).Value = "ثبت اسناد" Then

                DataGridView2.Rows.Add("سند حسابداری", a9)
                DataGridView2.Rows.Add("بستن حسابهای موقت", a10)
                DataGridView2.Rows.Add("سند افتتاحیه", a11)
                DataGridView2.Rows.Add("سند اختتامیه", a36)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 3

            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "کاربران" Then
                DataGridView2.Rows.Add("تغییر رمز کاربر", a12)
                DataGridView2.Rows.Add("تعریف کاربر", a13)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 4

            End If



            If DataGridView1.CurrentRow.Cells(0).Value = "عملیات اسناد" Then

                DataGridView2.Rows.Add("کنترل اسناد", a17)
                DataGridView2.Rows.Add("ثبت اسناد", a18)
                DataGridView2.Rows.Add("برگشت ثبت اسناد", a19)
                DataGridView2.Rows.Add("درج سند خالی", a39)
                DataGridView2.Rows.Add("شماره گذاری مجدد اسناد", a40)
                DataGridView2.CurrentRow.Selected = False
                badaramad = 6
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات اسناد" Then
                DataGridView2.Rows.Add("مرور اسناد", a20)
                DataGridView2.Rows.Add("گزارش اسناد", a21)
                DataGridView2.Rows.Add("چاپ اسناد", a22)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 7
            End If
            ' Same noe_form restriction as in the first branch: other form types get an empty list
            ' and an unchanged badaramad.
            If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات بودجه" Then
                If noe_form = "mali_shardari" Then
                    DataGridView2.Rows.Add("دفتر اعتبارات", a23)
                    DataGridView2.Rows.Add("تفریغ بودجه", a24)
                    DataGridView2.Rows.Add("آمار دآمد و هزینه", a25)
                    DataGridView2.Rows.Add("عملکرد  درآمد و هزینه", a42)
                    DataGridView2.CurrentRow.Selected = False
                    badaramad = 8
                End If
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دفاتر" Then

                DataGridView2.Rows.Add("دفتر روزنامه", a26)
                DataGridView2.Rows.Add("دفتر کل", a27)
                DataGridView2.Rows.Add("دفتر معین", a28)
                DataGridView2.Rows.Add("دفتر تفصیلی", a29)
                DataGridView2.Rows.Add("دفتر حساب وابسته", a30)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 9
            End If
            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش تراز آزمایشی" Then
                DataGridView2.Rows.Add("تراز کل", a31)
                DataGridView2.Rows.Add("تراز معین", a32)
                DataGridView2.Rows.Add("تراز تفصیلی", a33)
                DataGridView2.Rows.Add("تراز حسابهای وابسته", a34)
                DataGridView2.Rows.Add("تراز حساب وابسته", taraz_hasab_v)

                DataGridView2.Rows.Add("تراز جامع", taraz_j)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 10
            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دسته چکها" Then
                DataGridView2.Rows.Add("مرور دسته چک", a38)

                DataGridView2.CurrentRow.Selected = False
                badaramad = 11

            End If

            If DataGridView1.CurrentRow.Cells(0).Value = "گزارش کاربران" Then
                DataGridView2.Rows.Add("گزارش عملکرد کاربران", a41)


                DataGridView2.CurrentRow.Selected = False
                badaramad = 12

            End If

            ' This branch has no receipts block, so choosing "دریافت" here leaves the grid empty
            ' and badaramad unchanged.
            If DataGridView1.CurrentRow.Cells(0).Value = "امکانات" Then

                DataGridView2.Rows.Add("بازکردن قفل شبکه", gofl_shabake)
                DataGridView2.Rows.Add("تعویض کد حسابها", tavizcode)
                DataGridView2.Rows.Add("کپی کد حسابها", copycode)
                DataGridView2.CurrentRow.Selected = False

                badaramad = 14
            End If

        End If
        ' Re-selects the chosen category row so it stays highlighted after the sub-list is
        ' rebuilt. This also requires DataGridView1 to have a current row.
        DataGridView1.CurrentRow.Selected = True
        ' CheckBox1 is cleared on every rebuild, whether or not any rows were added.
        CheckBox1.Checked = False

    End Sub


End Class
