' Rebuilds the accounting permission records for one menu inside the form's list of tablecols
' records, using the menu named in the first cell of DataGridView1's current row. CheckBox2_ClickA
' first removes every record whose Sys is the accounting string and whose Menu equals that trimmed
' cell text. Then, only when CheckBox1 is checked, it appends a fixed set of records for that
' menu, each stamped with the id in Fensaro.Frm_K_User.TextBox1 and a Noe action string. Because
' removal always runs before adding, repeated calls with the box checked leave one copy of each
' record, and a call with the box unchecked leaves the menu with none. Two menus add an extra
' record first when Fensaro.set_narmafzar.NoeMali equals 3, and enter2 runs last, once the list
' has reached its new state.
Option Compare Text
Imports System.Threading.Thread
Imports System.Collections.Generic

Partial Public Class Frm_tarif_karbarDehyari1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no arguments. Its inputs are DataGridView1's current row, CheckBox1,
    ''' Fensaro.Frm_K_User.TextBox1 and Fensaro.set_narmafzar.NoeMali, and its effect is the edited
    ''' list followed by a call to enter2. The current row and its cell 0 value must be non-null
    ''' whenever they are read. The loop reads them when the list is non-empty, and the If tests
    ''' read them when CheckBox1 is checked. If either is null, a NullReferenceException ends the
    ''' method before enter2 runs.
    ''' </summary>
    Private Sub CheckBox2_ClickA()
        Dim j As Integer
        ' tedad_hazf counts how many items have been removed so far. Each removal shifts the later items
        ' down by one, so tedad_hazf is the offset between the loop counter and the real index.
        Dim tedad_hazf As Integer = 0
        j = 0
        ' With an empty list the removal step is skipped and the cell is not read here. If
        ' CheckBox1 is also unchecked, the method goes straight to enter2 without touching
        ' DataGridView1 at all.
        If list.Count > 0 Then
            ' A For loop evaluates list.Count - 1 once, before the first pass, so the bound does
            ' not shrink as items are removed. Subtracting tedad_hazf keeps each index in range. For
            ' example, with 5 items where indexes 1 and 2 match: j=1 removes index 1 (tedad_hazf=1), j=2
            ' reads index 1 (the old item 2) and removes it (tedad_hazf=2), and j=3 and j=4 read indexes 1
            ' and 2, the old items 3 and 4.
            For j = 0 To list.Count - 1
                ' A record is matched on two fields. Sys must equal the accounting string that
                ' every record added below uses, and Menu must equal the trimmed text of cell 0.
                ' Under Option Compare Text at the top of the file, = compares strings by the
                ' culture's text sort order, ignoring case, rather than by binary value. VB's And
                ' evaluates both sides, so the cell is read on every pass. IdKarbar, ZirMenu and
                ' Noe play no part, so every record with that Sys and Menu is dropped, whichever
                ' id it carries.
                If (list(j - tedad_hazf).Sys = "حسابداری" And list(j - tedad_hazf).Menu = DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim) Then
                    list.RemoveAt((j - tedad_hazf))
                    tedad_hazf += 1
                End If
            Next
        End If
        ' CheckBox1, read at this moment, decides whether the menu's records come back. If it is
        ' unchecked, the call ends with the menu's records removed. If it is checked, the same set
        ' is re-added right after the removal, so switching the box back and forth on one row
        ' moves the list between having none of that menu's records and having exactly one copy of
        ' each.
        If CheckBox1.Checked Then

            ' Each menu block below is a separate If rather than ElseIf, so the trimmed cell text
            ' is read and compared again for every block. The menu literals all differ, so at most
            ' one block adds records for a given row. A row whose text matches none of them adds
            ' nothing, and the call then only removes.
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "اطلاعات پایه" Then
                ' Every record takes its IdKarbar from TextBox1 on Fensaro.Frm_K_User, so the
                ' records added here carry whatever id that box holds when the call runs. The Menu
                ' literal in each block equals the text that let control into the block, which is
                ' why the removal loop finds these records again on the next call for the same
                ' row.
                Dim D12 As New tablecols
                D12.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D12.Sys = "حسابداری"
                D12.Menu = "اطلاعات پایه"
                D12.ZirMenu = "مدیریت سال مالی"
                ' In this block the first three ZirMenu entries each get three records with
                ' different Noe values, starting with "مشاهده". The next four ZirMenu entries get
                ' only the "مشاهده" record, for 13 records in all.
                D12.Noe = "مشاهده"
                list.Add(D12)
                Dim D13 As New tablecols
                D13.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D13.Sys = "حسابداری"
                D13.Menu = "اطلاعات پایه"
                D13.ZirMenu = "مدیریت سال مالی"
                D13.Noe = "ثبت"
                list.Add(D13)
                Dim D101 As New tablecols
                D101.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D101.Sys = "حسابداری"
                D101.Menu = "اطلاعات پایه"
                D101.ZirMenu = "مدیریت سال مالی"
                D101.Noe = "خذف"
                list.Add(D101)
                Dim D102 As New tablecols
                D102.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D102.Sys = "حسابداری"
                D102.Menu = "اطلاعات پایه"
                D102.ZirMenu = "تعریف سرفصل"
                D102.Noe = "مشاهده"
                list.Add(D102)
                Dim D103 As New tablecols
                D103.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D103.Sys = "حسابداری"
                D103.Menu = "اطلاعات پایه"
                D103.ZirMenu = "تعریف سرفصل"
                D103.Noe = "ثبت"
                list.Add(D103)
                Dim D104 As New tablecols
                D104.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D104.Sys = "حسابداری"
                D104.Menu = "اطلاعات پایه"
                D104.ZirMenu = "تعریف سرفصل"
                D104.Noe = "خذف"
                list.Add(D104)
                Dim D106 As New tablecols
                D106.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D106.Sys = "حسابداری"
                D106.Menu = "اطلاعات پایه"
                D106.ZirMenu = "تعریف حساب وابسته"
                D106.Noe = "مشاهده"
                list.Add(D106)
                Dim D107 As New tablecols
                D107.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D107.Sys = "حسابداری"
                D107.Menu = "اطلاعات پایه"
                D107.ZirMenu = "تعریف حساب وابسته"
                D107.Noe = "ثبت"
                list.Add(D107)
                Dim D108 As New tablecols
                D108.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D108.Sys = "حسابداری"
                D108.Menu = "اطلاعات پایه"
                D108.ZirMenu = "تعریف حساب وابسته"
                D108.Noe = "خذف"
                list.Add(D108)
                ' From here to the end of the block, each ZirMenu is added with the single Noe
                ' value "مشاهده".
                Dim D109 As New tablecols
                D109.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D109.Sys = "حسابداری"
                D109.Menu = "اطلاعات پایه"
                D109.ZirMenu = "تعریف شرح ثابت"
                D109.Noe = "مشاهده"
                list.Add(D109)
                Dim D110 As New tablecols
                D110.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D110.Sys = "حسابداری"
                D110.Menu = "اطلاعات پایه"
                D110.ZirMenu = "تعریف بانک"
                D110.Noe = "مشاهده"
                list.Add(D110)
                Dim D112 As New tablecols
                D112.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D112.Sys = "حسابداری"
                D112.Menu = "اطلاعات پایه"
                D112.ZirMenu = "تنظیمات"
                D112.Noe = "مشاهده"
                list.Add(D112)
                Dim D113 As New tablecols
                D113.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D113.Sys = "حسابداری"
                D113.Menu = "اطلاعات پایه"
                D113.ZirMenu = "تعریف دسته چک"
                D113.Noe = "مشاهده"
                list.Add(D113)
            End If

            ' Two records, both with Noe "مشاهده". The ZirMenu "ثبت بودجه مصوب" is also added
            ' under the menu "بودجه نویسی". The two are separate records because their Menu
            ' differs, so removing one menu's records leaves the other's in place.
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "ثبت بودجه" Then
                Dim D2 As New tablecols
                D2.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D2.Sys = "حسابداری"
                D2.Menu = "ثبت بودجه"
                D2.ZirMenu = "ثبت بودجه مصوب"
                D2.Noe = "مشاهده"
                list.Add(D2)

                Dim D203 As New tablecols
                D203.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D203.Sys = "حسابداری"
                D203.Menu = "ثبت بودجه"
                D203.ZirMenu = "ثبت متتم بودجه"
                D203.Noe = "مشاهده"
                list.Add(D203)
            End If
            ' Seventeen records, all with Noe "مشاهده". For example, checking this row while the
            ' list holds only the two "ثبت بودجه" records removes nothing in the loop, because the
            ' Menu differs, and the list grows from 2 to 19.
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "بودجه نویسی" Then
                Dim D3 As New tablecols
                D3.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3.Sys = "حسابداری"
                D3.Menu = "بودجه نویسی"
                D3.ZirMenu = "پیش بینی درآمدها"
                D3.Noe = "مشاهده"
                list.Add(D3)

                Dim D4 As New tablecols
                D4.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4.Sys = "حسابداری"
                D4.Menu = "بودجه نویسی"
                D4.ZirMenu = "برآورد هزینه های جاری"
                D4.Noe = "مشاهده"
                list.Add(D4)

                Dim D5 As New tablecols
                D5.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5.Sys = "حسابداری"
                D5.Menu = "بودجه نویسی"
                D5.ZirMenu = "برآورد هزینه های عمرانی"
                D5.Noe = "مشاهده"
                list.Add(D5)

                Dim D6 As New tablecols
                D6.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D6.Sys = "حسابداری"
                D6.Menu = "بودجه نویسی"
                D6.ZirMenu = "ثبت بوجه پیشنهادی"
                D6.Noe = "مشاهده"
                list.Add(D6)

                Dim D7 As New tablecols
                D7.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D7.Sys = "حسابداری"
                D7.Menu = "بودجه نویسی"
                D7.ZirMenu = "مصوب درآمدها"
                D7.Noe = "مشاهده"
                list.Add(D7)

                Dim D8 As New tablecols
                D8.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D8.Sys = "حسابداری"
                D8.Menu = "بودجه نویسی"
                D8.ZirMenu = "مصوب هزینه های جاری"
                D8.Noe = "مشاهده"
                list.Add(D8)

                Dim D9 As New tablecols
                D9.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D9.Sys = "حسابداری"
                D9.Menu = "بودجه نویسی"
                D9.ZirMenu = "مصوب هزینه های عمرانی"
                D9.Noe = "مشاهده"
                list.Add(D9)

                ' Same ZirMenu as the first record of the "ثبت بودجه" block, but kept apart from
                ' it by its Menu value.
                Dim D301 As New tablecols
                D301.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D301.Sys = "حسابداری"
                D301.Menu = "بودجه نویسی"
                D301.ZirMenu = "ثبت بودجه مصوب"
                D301.Noe = "مشاهده"
                list.Add(D301)

                ' The first of two groups of four records: three ZirMenu entries ending in an
                ' income, current-cost and development-cost wording, then one that registers the
                ' whole group.
                Dim D3101 As New tablecols
                D3101.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3101.Sys = "حسابداری"
                D3101.Menu = "بودجه نویسی"
                D3101.ZirMenu = "اصلاح و متمم پیشنهادی درآمدها"
                D3101.Noe = "مشاهده"
                list.Add(D3101)

                Dim D3102 As New tablecols
                D3102.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3102.Sys = "حسابداری"
                D3102.Menu = "بودجه نویسی"
                D3102.ZirMenu = "اصلاح و متمم پیشنهادی هزینه های جاری"
                D3102.Noe = "مشاهده"
                list.Add(D3102)

                Dim D3103 As New tablecols
                D3103.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3103.Sys = "حسابداری"
                D3103.Menu = "بودجه نویسی"
                D3103.ZirMenu = "اصلاح و متمم پیشنهادی هزینه های عمرانی"
                D3103.Noe = "مشاهده"
                list.Add(D3103)

                Dim D3104 As New tablecols
                D3104.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3104.Sys = "حسابداری"
                D3104.Menu = "بودجه نویسی"
                D3104.ZirMenu = "ثبت اصلاح و متمم پیشنهادی بودجه"
                D3104.Noe = "مشاهده"
                list.Add(D3104)

                ' The second group of four, built in the same order as the group above.
                Dim D3201 As New tablecols
                D3201.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3201.Sys = "حسابداری"
                D3201.Menu = "بودجه نویسی"
                D3201.ZirMenu = "اصلاح و متمم مصوب درآمدها"
                D3201.Noe = "مشاهده"
                list.Add(D3201)

                Dim D3202 As New tablecols
                D3202.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3202.Sys = "حسابداری"
                D3202.Menu = "بودجه نویسی"
                D3202.ZirMenu = "اصلاح و متمم مصوب هزینه های جاری"
                D3202.Noe = "مشاهده"
                list.Add(D3202)

                Dim D3203 As New tablecols
                D3203.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3203.Sys = "حسابداری"
                D3203.Menu = "بودجه نویسی"
                D3203.ZirMenu = "اصلاح و متمم مصوب هزینه های عمرانی"
                D3203.Noe = "مشاهده"
                list.Add(D3203)

                Dim D3204 As New tablecols
                D3204.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D3204.Sys = "حسابداری"
                D3204.Menu = "بودجه نویسی"
                D3204.ZirMenu = "ثبت اصلاح و متمم مصوب بودجه"
                D3204.Noe = "مشاهده"
                list.Add(D3204)

                ' Last record of this block, bringing the count to 17.
                Dim D12345 As New tablecols
                D12345.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D12345.Sys = "حسابداری"
                D12345.Menu = "بودجه نویسی"
                D12345.ZirMenu = "ارسال به ایکسل"
                D12345.Noe = "مشاهده"
                list.Add(D12345)

            End If

            ' Sixteen records. Thirteen share the ZirMenu "سند حسابداری" and differ only in Noe,
            ' and the last three use other ZirMenu entries with "مشاهده". The "عملیات اسناد" block
            ' adds a record whose ZirMenu is "ثبت اسناد". Removal matches Menu only, so processing
            ' this row never removes that record, and processing that row never removes these.
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "ثبت اسناد" Then

                ' "سند حسابداری" carries more Noe values than any other ZirMenu in the method, 13
                ' in all. Any code that tests for one of these actions depends on its Noe string
                ' being spelled exactly as here.
                Dim D41 As New tablecols
                D41.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D41.Sys = "حسابداری"
                D41.Menu = "ثبت اسناد"
                D41.ZirMenu = "سند حسابداری"
                D41.Noe = "مشاهده"
                list.Add(D41)

                Dim D4101 As New tablecols
                D4101.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4101.Sys = "حسابداری"
                D4101.Menu = "ثبت اسناد"
                D4101.ZirMenu = "سند حسابداری"
                D4101.Noe = "ثبت"
                list.Add(D4101)

                Dim D4102 As New tablecols
                D4102.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4102.Sys = "حسابداری"
                D4102.Menu = "ثبت اسناد"
                D4102.ZirMenu = "سند حسابداری"
                D4102.Noe = "اصلاح"
                list.Add(D4102)

                Dim D4103 As New tablecols
                D4103.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4103.Sys = "حسابداری"
                D4103.Menu = "ثبت اسناد"
                D4103.ZirMenu = "سند حسابداری"
                D4103.Noe = "حذف"
                list.Add(D4103)

                Dim D4106 As New tablecols
                D4106.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4106.Sys = "حسابداری"
                D4106.Menu = "ثبت اسناد"
                D4106.ZirMenu = "سند حسابداری"
                D4106.Noe = "چاپ"
                list.Add(D4106)

                Dim D4107 As New tablecols
                D4107.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4107.Sys = "حسابداری"
                D4107.Menu = "ثبت اسناد"
                D4107.ZirMenu = "سند حسابداری"
                D4107.Noe = "کپی و جایگذاری"
                list.Add(D4107)

                Dim D4108 As New tablecols
                D4108.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4108.Sys = "حسابداری"
                D4108.Menu = "ثبت اسناد"
                D4108.ZirMenu = "سند حسابداری"
                D4108.Noe = "ایجاد سطر"
                list.Add(D4108)

                Dim D4109 As New tablecols
                D4109.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4109.Sys = "حسابداری"
                D4109.Menu = "ثبت اسناد"
                D4109.ZirMenu = "سند حسابداری"
                D4109.Noe = "حذف سطر"
                list.Add(D4109)

                Dim D4110 As New tablecols
                D4110.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4110.Sys = "حسابداری"
                D4110.Menu = "ثبت اسناد"
                D4110.ZirMenu = "سند حسابداری"
                D4110.Noe = "پیوست ظمائم"
                list.Add(D4110)

                Dim D4111 As New tablecols
                D4111.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4111.Sys = "حسابداری"
                D4111.Menu = "ثبت اسناد"
                D4111.ZirMenu = "سند حسابداری"
                D4111.Noe = "پیوست مدارک"
                list.Add(D4111)

                ' These three records finish the 13 Noe values for "سند حسابداری".
                Dim D4200 As New tablecols
                D4200.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4200.Sys = "حسابداری"
                D4200.Menu = "ثبت اسناد"
                D4200.ZirMenu = "سند حسابداری"
                D4200.Noe = "مشاهده اطلاعات اختصاصی"
                list.Add(D4200)

                Dim D4201 As New tablecols
                D4201.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4201.Sys = "حسابداری"
                D4201.Menu = "ثبت اسناد"
                D4201.ZirMenu = "سند حسابداری"
                D4201.Noe = "بررسی"
                list.Add(D4201)

                Dim D4202 As New tablecols
                D4202.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4202.Sys = "حسابداری"
                D4202.Menu = "ثبت اسناد"
                D4202.ZirMenu = "سند حسابداری"
                D4202.Noe = "تایید"
                list.Add(D4202)

                ' The remaining three ZirMenu entries of this menu each get only the "مشاهده"
                ' record.
                Dim D4300 As New tablecols
                D4300.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4300.Sys = "حسابداری"
                D4300.Menu = "ثبت اسناد"
                D4300.ZirMenu = "بستن حسابهای موقت"
                D4300.Noe = "مشاهده"
                list.Add(D4300)

                Dim D4301 As New tablecols
                D4301.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4301.Sys = "حسابداری"
                D4301.Menu = "ثبت اسناد"
                D4301.ZirMenu = "سند افتتاحیه"
                D4301.Noe = "مشاهده"
                list.Add(D4301)

                Dim D4302 As New tablecols
                D4302.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4302.Sys = "حسابداری"
                D4302.Menu = "ثبت اسناد"
                D4302.ZirMenu = "سند اختتامیه"
                D4302.Noe = "مشاهده"
                list.Add(D4302)

            End If

            ' Two fixed records, plus a third placed ahead of them when NoeMali is 3, so this row
            ' adds either 2 or 3 records.
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "زیرسیستم ها" Then

                ' NoeMali is read fresh on every call. The same row can therefore add 3 records in
                ' one call and 2 in a later one if Fensaro.set_narmafzar changes in between, and
                ' the removal loop drops whichever set was added before.
                If Fensaro.set_narmafzar.NoeMali = 3 Then
                    Dim abc10 As New tablecols
                    abc10.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                    abc10.Sys = "حسابداری"
                    abc10.Menu = "زیرسیستم ها"
                    abc10.ZirMenu = "صورت ریز اقلام"
                    abc10.Noe = "مشاهده"
                    list.Add(abc10)
                End If

                ' These two records are added whatever value NoeMali holds.
                Dim D11 As New tablecols
                D11.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D11.Sys = "حسابداری"
                D11.Menu = "زیرسیستم ها"
                D11.ZirMenu = "مغایرت بانکی"
                D11.Noe = "مشاهده"
                list.Add(D11)

                ' D12 was also declared in the first block. A Dim inside an If block is scoped to
                ' that block, so the two declarations do not clash, and each record is a new
                ' tablecols instance. D5, D110 and abc10 are reused across blocks in the same way.
                Dim D12 As New tablecols
                D12.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D12.Sys = "حسابداری"
                D12.Menu = "زیرسیستم ها"
                D12.ZirMenu = "دفتر تلفن"
                D12.Noe = "مشاهده"
                list.Add(D12)

            End If

            ' One fixed record, plus one placed ahead of it when NoeMali is 3, so this row adds
            ' either 1 or 2 records.
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "امکانات" Then

                ' Same NoeMali gate as the "زیرسیستم ها" block, with the extra record added before
                ' the fixed one.
                If Fensaro.set_narmafzar.NoeMali = 3 Then
                    Dim abc10 As New tablecols
                    abc10.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                    abc10.Sys = "حسابداری"
                    abc10.Menu = "امکانات"
                    abc10.ZirMenu = "ارسال اطلاعات"
                    abc10.Noe = "مشاهده"
                    list.Add(abc10)
                End If

                Dim D61 As New tablecols
                D61.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D61.Sys = "حسابداری"
                D61.Menu = "امکانات"
                D61.ZirMenu = "تعویض کد حسابها"
                D61.Noe = "مشاهده"
                list.Add(D61)

            End If

            ' Five records, all with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "عملیات اسناد" Then
                Dim D5 As New tablecols
                D5.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5.Sys = "حسابداری"
                D5.Menu = "عملیات اسناد"
                D5.ZirMenu = "کنترل اسناد"
                D5.Noe = "مشاهده"
                list.Add(D5)

                ' This ZirMenu has the same text as the "ثبت اسناد" menu, but it is stored under
                ' Menu "عملیات اسناد". For example, with the 16 "ثبت اسناد" records and these 5 in
                ' the list (21 in all), unchecking the "ثبت اسناد" row removes 16 and leaves 5,
                ' including this one. Checking it again brings the count back to 21.
                Dim D62 As New tablecols
                D62.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D62.Sys = "حسابداری"
                D62.Menu = "عملیات اسناد"
                D62.ZirMenu = "ثبت اسناد"
                D62.Noe = "مشاهده"
                list.Add(D62)

                Dim D10 As New tablecols
                D10.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D10.Sys = "حسابداری"
                D10.Menu = "عملیات اسناد"
                D10.ZirMenu = "برگشت ثبت اسناد"
                D10.Noe = "مشاهده"
                list.Add(D10)

                ' Block-scoped reuse of the name D110 from the first block.
                Dim D110 As New tablecols
                D110.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D110.Sys = "حسابداری"
                D110.Menu = "عملیات اسناد"
                D110.ZirMenu = "درج سند خالی"
                D110.Noe = "مشاهده"
                list.Add(D110)

                Dim D1100 As New tablecols
                D1100.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D1100.Sys = "حسابداری"
                D1100.Menu = "عملیات اسناد"
                D1100.ZirMenu = "شماره گذاری مجدد اسناد"
                D1100.Noe = "مشاهده"
                list.Add(D1100)

            End If

            ' Three records, all with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "گزارشات اسناد" Then

                Dim D1102 As New tablecols
                D1102.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D1102.Sys = "حسابداری"
                D1102.Menu = "گزارشات اسناد"
                D1102.ZirMenu = "مرور اسناد"
                D1102.Noe = "مشاهده"
                list.Add(D1102)

                Dim D1103 As New tablecols
                D1103.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D1103.Sys = "حسابداری"
                D1103.Menu = "گزارشات اسناد"
                D1103.ZirMenu = "گزارش اسناد"
                D1103.Noe = "مشاهده"
                list.Add(D1103)

                Dim D1104 As New tablecols
                D1104.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D1104.Sys = "حسابداری"
                D1104.Menu = "گزارشات اسناد"
                D1104.ZirMenu = "چاپ اسناد"
                D1104.Noe = "مشاهده"
                list.Add(D1104)

            End If

            ' Five records, all with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "گزارشات بودجه" Then

                Dim D202 As New tablecols
                D202.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D202.Sys = "حسابداری"
                D202.Menu = "گزارشات بودجه"
                D202.ZirMenu = "دفتر اعتبارات"
                D202.Noe = "مشاهده"
                list.Add(D202)

                Dim D208 As New tablecols
                D208.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D208.Sys = "حسابداری"
                D208.Menu = "گزارشات بودجه"
                D208.ZirMenu = "تفریغ بودجه"
                D208.Noe = "مشاهده"
                list.Add(D208)

                Dim D209 As New tablecols
                D209.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D209.Sys = "حسابداری"
                D209.Menu = "گزارشات بودجه"
                D209.ZirMenu = "آمار دآمد و هزینه"
                D209.Noe = "مشاهده"
                list.Add(D209)

                Dim D210 As New tablecols
                D210.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D210.Sys = "حسابداری"
                D210.Menu = "گزارشات بودجه"
                D210.ZirMenu = "عملکرد  درآمد و هزینه"
                D210.Noe = "مشاهده"
                list.Add(D210)

                Dim D211 As New tablecols
                D211.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D211.Sys = "حسابداری"
                D211.Menu = "گزارشات بودجه"
                D211.ZirMenu = "بودجه"
                D211.Noe = "مشاهده"
                list.Add(D211)

            End If

            ' Six records, all with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "گزارش دفاتر" Then

                Dim D303 As New tablecols
                D303.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D303.Sys = "حسابداری"
                D303.Menu = "گزارش دفاتر"
                D303.ZirMenu = "دفتر روزنامه"
                D303.Noe = "مشاهده"
                list.Add(D303)

                Dim D302 As New tablecols
                D302.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D302.Sys = "حسابداری"
                D302.Menu = "گزارش دفاتر"
                D302.ZirMenu = "دفتر کل"
                D302.Noe = "مشاهده"
                list.Add(D302)

                Dim D304 As New tablecols
                D304.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D304.Sys = "حسابداری"
                D304.Menu = "گزارش دفاتر"
                D304.ZirMenu = "دفتر معین"
                D304.Noe = "مشاهده"
                list.Add(D304)

                Dim D305 As New tablecols
                D305.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D305.Sys = "حسابداری"
                D305.Menu = "گزارش دفاتر"
                D305.ZirMenu = "دفتر تفصیلی"
                D305.Noe = "مشاهده"
                list.Add(D305)

                Dim D306 As New tablecols
                D306.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D306.Sys = "حسابداری"
                D306.Menu = "گزارش دفاتر"
                D306.ZirMenu = "دفتر حساب وابسته"
                D306.Noe = "مشاهده"
                list.Add(D306)

                ' Built the same way as the D-named records despite its different variable name.
                Dim CB1 As New tablecols
                CB1.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                CB1.Sys = "حسابداری"
                CB1.Menu = "گزارش دفاتر"
                CB1.ZirMenu = "دفتر حساب مراکز هزینه"
                CB1.Noe = "مشاهده"
                list.Add(CB1)

            End If

            ' Ten records, all with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "گزارش تراز آزمایشی" Then
                Dim D401 As New tablecols
                D401.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D401.Sys = "حسابداری"
                D401.Menu = "گزارش تراز آزمایشی"
                D401.ZirMenu = "تراز کل"
                D401.Noe = "مشاهده"
                list.Add(D401)

                Dim D402 As New tablecols
                D402.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D402.Sys = "حسابداری"
                D402.Menu = "گزارش تراز آزمایشی"
                D402.ZirMenu = "تراز معین"
                D402.Noe = "مشاهده"
                list.Add(D402)

                Dim D403 As New tablecols
                D403.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D403.Sys = "حسابداری"
                D403.Menu = "گزارش تراز آزمایشی"
                D403.ZirMenu = "تراز تفصیلی"
                D403.Noe = "مشاهده"
                list.Add(D403)

                Dim D404 As New tablecols
                D404.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D404.Sys = "حسابداری"
                D404.Menu = "گزارش تراز آزمایشی"
                D404.ZirMenu = "تراز حسابهای وابسته"
                D404.Noe = "مشاهده"
                list.Add(D404)

                Dim D405 As New tablecols
                D405.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D405.Sys = "حسابداری"
                D405.Menu = "گزارش تراز آزمایشی"
                D405.ZirMenu = "تراز حساب وابسته"
                D405.Noe = "مشاهده"
                list.Add(D405)

                Dim D406 As New tablecols
                D406.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D406.Sys = "حسابداری"
                D406.Menu = "گزارش تراز آزمایشی"
                D406.ZirMenu = "تراز جامع"
                D406.Noe = "مشاهده"
                list.Add(D406)

                Dim D408 As New tablecols
                D408.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D408.Sys = "حسابداری"
                D408.Menu = "گزارش تراز آزمایشی"
                D408.ZirMenu = "مرور حسابها"
                D408.Noe = "مشاهده"
                list.Add(D408)

                Dim D409 As New tablecols
                D409.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D409.Sys = "حسابداری"
                D409.Menu = "گزارش تراز آزمایشی"
                D409.ZirMenu = "گزارش مقایسه ای"
                D409.Noe = "مشاهده"
                list.Add(D409)

                ' The last two records of this block pair a plural and a singular ZirMenu wording,
                ' and both are added.
                Dim D4091 As New tablecols
                D4091.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D4091.Sys = "حسابداری"
                D4091.Menu = "گزارش تراز آزمایشی"
                D4091.ZirMenu = "تراز حسابهای مراکز هزینه"
                D4091.Noe = "مشاهده"
                list.Add(D4091)

                Dim D40939 As New tablecols
                D40939.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D40939.Sys = "حسابداری"
                D40939.Menu = "گزارش تراز آزمایشی"
                D40939.ZirMenu = "تراز حساب مراکز هزینه"
                D40939.Noe = "مشاهده"
                list.Add(D40939)

            End If

            ' Two records, both with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "گزارش دسته چکها" Then
                Dim D501 As New tablecols
                D501.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D501.Sys = "حسابداری"
                D501.Menu = "گزارش دسته چکها"
                D501.ZirMenu = "مرور دسته چک"
                D501.Noe = "مشاهده"
                list.Add(D501)

                Dim D5011 As New tablecols
                D5011.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5011.Sys = "حسابداری"
                D5011.Menu = "گزارش دسته چکها"
                D5011.ZirMenu = "دفتر چک"
                D5011.Noe = "مشاهده"
                list.Add(D5011)

            End If
            ' A single record, the smallest set any row adds.
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "گزارش کاربران" Then
                Dim D5033 As New tablecols
                D5033.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5033.Sys = "حسابداری"
                D5033.Menu = "گزارش کاربران"
                D5033.ZirMenu = "گزارش عملکرد کاربران"
                D5033.Noe = "مشاهده"
                list.Add(D5033)

            End If

            ' Ten records, all with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "دریافت" Then

                Dim D5031 As New tablecols
                D5031.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5031.Sys = "حسابداری"
                D5031.Menu = "دریافت"
                ' ZirMenu has the same text as Menu here. They are still separate fields, and only
                ' Menu takes part in the removal match.
                D5031.ZirMenu = "دریافت"
                D5031.Noe = "مشاهده"
                list.Add(D5031)

                Dim D5032 As New tablecols
                D5032.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5032.Sys = "حسابداری"
                D5032.Menu = "دریافت"
                D5032.ZirMenu = "نقد و واگذاری اسناد دریافتنی"
                D5032.Noe = "مشاهده"
                list.Add(D5032)


                Dim D50322 As New tablecols
                D50322.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D50322.Sys = "حسابداری"
                D50322.Menu = "دریافت"
                D50322.ZirMenu = "وصول و برگشتی اسناد دریافتنی"
                D50322.Noe = "مشاهده"
                list.Add(D50322)


                Dim D50323 As New tablecols
                D50323.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D50323.Sys = "حسابداری"
                D50323.Menu = "دریافت"
                D50323.ZirMenu = "عودت و حقوقی کردن اسناد دریافتنی"
                D50323.Noe = "مشاهده"
                list.Add(D50323)

                Dim D50033 As New tablecols
                D50033.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D50033.Sys = "حسابداری"
                D50033.Menu = "دریافت"
                D50033.ZirMenu = "اول دوره اسناد دریافتنی نزد صندوق"
                D50033.Noe = "مشاهده"
                list.Add(D50033)

                Dim D500331 As New tablecols
                D500331.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D500331.Sys = "حسابداری"
                D500331.Menu = "دریافت"
                D500331.ZirMenu = "اول دوره اسناد دریافتنی نزد بانک"
                D500331.Noe = "مشاهده"
                list.Add(D500331)

                Dim D5003312 As New tablecols
                D5003312.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5003312.Sys = "حسابداری"
                D5003312.Menu = "دریافت"
                D5003312.ZirMenu = "اول دوره اسناد دریافتنی برگشتی"
                D5003312.Noe = "مشاهده"
                list.Add(D5003312)

                Dim D5005 As New tablecols
                D5005.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5005.Sys = "حسابداری"
                D5005.Menu = "دریافت"
                D5005.ZirMenu = "گزارش سررسید اسناد دریافتنی"
                D5005.Noe = "مشاهده"
                list.Add(D5005)

                Dim D5008 As New tablecols
                D5008.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5008.Sys = "حسابداری"
                D5008.Menu = "دریافت"
                D5008.ZirMenu = "دفتر اسناد دریافتنی"
                D5008.Noe = "مشاهده"
                list.Add(D5008)

                Dim D5009 As New tablecols
                D5009.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D5009.Sys = "حسابداری"
                D5009.Menu = "دریافت"
                D5009.ZirMenu = "گزارش شورا"
                D5009.Noe = "مشاهده"
                list.Add(D5009)

            End If


            ' Four records, all with Noe "مشاهده".
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "درآمد" Then

                Dim D50393 As New tablecols
                D50393.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D50393.Sys = "حسابداری"
                D50393.Menu = "درآمد"
                D50393.ZirMenu = "ثبت درآمد"
                D50393.Noe = "مشاهده"
                list.Add(D50393)

                Dim D50394 As New tablecols
                D50394.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D50394.Sys = "حسابداری"
                D50394.Menu = "درآمد"
                D50394.ZirMenu = "ثبت فیش"
                D50394.Noe = "مشاهده"
                list.Add(D50394)

                Dim D50395 As New tablecols
                D50395.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D50395.Sys = "حسابداری"
                D50395.Menu = "درآمد"
                D50395.ZirMenu = "مرور درآمد"
                D50395.Noe = "مشاهده"
                list.Add(D50395)


                Dim D50396 As New tablecols
                D50396.IdKarbar = Fensaro.Frm_K_User.TextBox1.Text
                D50396.Sys = "حسابداری"
                D50396.Menu = "درآمد"
                D50396.ZirMenu = "ریز درآمد"
                D50396.Noe = "مشاهده"
                list.Add(D50396)

            End If


        End If

        ' Runs on every call that gets this far, whether or not CheckBox1 was checked and whether
        ' or not any block matched. It therefore sees the list after both the removal and any
        ' additions.
        enter2()
    End Sub

End Class
