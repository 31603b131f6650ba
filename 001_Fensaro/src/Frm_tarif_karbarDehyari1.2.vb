' Builds a fixed list of permission rows for one user when CheckBox4 is ticked, and empties it
' when the box is unticked. The single method reads two values held outside this form: the user
' identifier in Frm_K_User.TextBox1 and set_narmafzar.NoeMali. Both must be set before it runs.
' Each row is a tablecols record holding the user, the system text, a Menu, a ZirMenu and a Noe
' action. Rows are appended group by group in menu order, and enter1 is called once the list is
' complete.
Partial Public Class Frm_tarif_karbarDehyari1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only CheckBox4 is inspected. Nothing here ties the method to an event, so the caller decides
    ''' when the list is rebuilt. Every call starts from an empty list, so rows never pile up across
    ''' calls.
    ''' </summary>
    Private Sub CheckBox1_ClickA()
        ' When unticked, the list is emptied and the method ends without calling enter1. Rows from
        ' an earlier call are dropped and nothing further runs from here.
        If CheckBox4.Checked = False Then
            list.Clear()
        ElseIf CheckBox4.Checked = True Then
            ' Clearing before refilling keeps the result the same however often the box is ticked.
            ' Two calls in a row still give 97 or 99 rows, not double that.
            list.Clear()

            ' IdKarbar is read from Frm_K_User.TextBox1.Text at each Add, so every row carries
            ' whatever that box holds while this method runs. An empty box gives rows with an
            ' empty IdKarbar. The first three submenus each get three rows, one per Noe value,
            ' sharing the same Menu and ZirMenu.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "مدیریت سال مالی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "مدیریت سال مالی", .Noe = "ثبت"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "مدیریت سال مالی", .Noe = "خذف"})

            ' Same three-row pattern as the group above. Sys is the same fixed text on every row
            ' in the list.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف سرفصل", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف سرفصل", .Noe = "ثبت"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف سرفصل", .Noe = "خذف"})

            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف حساب وابسته", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف حساب وابسته", .Noe = "ثبت"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف حساب وابسته", .Noe = "خذف"})

            ' From here most submenus get a single row with Noe "مشاهده". Every ZirMenu in the
            ' list has at least one row with that Noe value. After this group the running total is
            ' 13 rows.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف شرح ثابت", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف بانک", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تنظیمات", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "اطلاعات پایه", .ZirMenu = "تعریف دسته چک", .Noe = "مشاهده"})

            ' "ثبت بودجه مصوب" appears here and again under "بودجه نویسی". The two rows differ
            ' only by Menu, so any match on ZirMenu alone would find both.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت بودجه", .ZirMenu = "ثبت بودجه مصوب", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت بودجه", .ZirMenu = "ثبت متتم بودجه", .Noe = "مشاهده"})

            ' This Menu has seventeen rows, the largest group by Menu in the list. All of its rows
            ' carry Noe "مشاهده" only.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "پیش بینی درآمدها", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "برآورد هزینه های جاری", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "برآورد هزینه های عمرانی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "ثبت بوجه پیشنهادی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "مصوب درآمدها", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "مصوب هزینه های جاری", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "مصوب هزینه های عمرانی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "ثبت بودجه مصوب", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "اصلاح و متمم پیشنهادی درآمدها", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "اصلاح و متمم پیشنهادی هزینه های جاری", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "اصلاح و متمم پیشنهادی هزینه های عمرانی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "ثبت اصلاح و متمم پیشنهادی بودجه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "اصلاح و متمم مصوب درآمدها", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "اصلاح و متمم مصوب هزینه های جاری", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "اصلاح و متمم مصوب هزینه های عمرانی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "ثبت اصلاح و متمم مصوب بودجه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "بودجه نویسی", .ZirMenu = "ارسال به ایکسل", .Noe = "مشاهده"})


            ' "سند حسابداری" is the only submenu with more than three rows. It has thirteen, one
            ' per Noe value, including editing, printing, copy and paste, row insertion and
            ' removal, attachments, review and approval alongside viewing.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "ثبت"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "اصلاح"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "حذف"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "چاپ"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "کپی و جایگذاری"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "ایجاد سطر"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "حذف سطر"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "پیوست ظمائم"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "پیوست مدارک"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "مشاهده اطلاعات اختصاصی"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "بررسی"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند حسابداری", .Noe = "تایید"})

            ' Three more view-only submenus of the same Menu follow. They bring the running total
            ' to 48 rows before the first conditional entry.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "بستن حسابهای موقت", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند افتتاحیه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "ثبت اسناد", .ZirMenu = "سند اختتامیه", .Noe = "مشاهده"})


            ' This row is added only when NoeMali equals 3, and NoeMali is read at call time.
            ' Changing it and calling again changes the list. With NoeMali = 3 this row becomes
            ' the 49th; with any other value it is skipped and "مغایرت بانکی" becomes the 49th
            ' instead.
            If set_narmafzar.NoeMali = 3 Then
                list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "زیرسیستم ها", .ZirMenu = "صورت ریز اقلام", .Noe = "مشاهده"})
            End If

            ' These two rows are added whatever NoeMali holds.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "زیرسیستم ها", .ZirMenu = "مغایرت بانکی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "زیرسیستم ها", .ZirMenu = "دفتر تلفن", .Noe = "مشاهده"})

            ' This is the second and last NoeMali check, and each check adds exactly one row.
            ' Together they fix the total: 99 rows when NoeMali is 3, and 97 for any other value.
            If set_narmafzar.NoeMali = 3 Then
                list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "امکانات", .ZirMenu = "ارسال اطلاعات", .Noe = "مشاهده"})
            End If
            ' This row follows the conditional one under the same Menu, so its position shifts by
            ' one depending on NoeMali.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "امکانات", .ZirMenu = "تعویض کد حسابها", .Noe = "مشاهده"})

            ' Every group from here to the end is unconditional and view-only, with one row per
            ' submenu. The list keeps this insertion order, so row positions follow the order of
            ' these Add calls.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "عملیات اسناد", .ZirMenu = "کنترل اسناد", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "عملیات اسناد", .ZirMenu = "ثبت اسناد", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "عملیات اسناد", .ZirMenu = "برگشت ثبت اسناد", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "عملیات اسناد", .ZirMenu = "درج سند خالی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "عملیات اسناد", .ZirMenu = "شماره گذاری مجدد اسناد", .Noe = "مشاهده"})

            ' This group has three rows, for reviewing, reporting and printing documents.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات اسناد", .ZirMenu = "مرور اسناد", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات اسناد", .ZirMenu = "گزارش اسناد", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات اسناد", .ZirMenu = "چاپ اسناد", .Noe = "مشاهده"})

            ' This group has five view-only rows. Each ZirMenu is stored exactly as written,
            ' including its internal spacing.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات بودجه", .ZirMenu = "دفتر اعتبارات", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات بودجه", .ZirMenu = "تفریغ بودجه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات بودجه", .ZirMenu = "آمار دآمد و هزینه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات بودجه", .ZirMenu = "عملکرد  درآمد و هزینه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارشات بودجه", .ZirMenu = "بودجه", .Noe = "مشاهده"})

            ' This group has six view-only rows, and its ZirMenu values are all distinct from
            ' those of the trial-balance group that follows.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دفاتر", .ZirMenu = "دفتر روزنامه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دفاتر", .ZirMenu = "دفتر کل", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دفاتر", .ZirMenu = "دفتر معین", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دفاتر", .ZirMenu = "دفتر تفصیلی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دفاتر", .ZirMenu = "دفتر حساب وابسته", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دفاتر", .ZirMenu = "دفتر حساب مراکز هزینه", .Noe = "مشاهده"})


            ' The trial-balance group has ten rows. Several pairs differ only by singular or
            ' plural wording, for example "تراز حسابهای وابسته" and "تراز حساب وابسته". These are
            ' distinct ZirMenu values, and each gets its own row.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز کل", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز معین", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز تفصیلی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز حسابهای وابسته", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز حساب وابسته", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز جامع", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "مرور حسابها", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "گزارش مقایسه ای", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز حسابهای مراکز هزینه", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش تراز آزمایشی", .ZirMenu = "تراز حساب مراکز هزینه", .Noe = "مشاهده"})

            ' Two rows go under the cheque-book Menu. The next row belongs to a different Menu
            ' that has only that one row.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دسته چکها", .ZirMenu = "مرور دسته چک", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش دسته چکها", .ZirMenu = "دفتر چک", .Noe = "مشاهده"})
            ' Groups exist only as runs of Add calls sharing a Menu value; nothing in the list
            ' enforces grouping.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "گزارش کاربران", .ZirMenu = "گزارش عملکرد کاربران", .Noe = "مشاهده"})

            ' Menu and ZirMenu may hold the same text, as "دریافت" does here, because the two
            ' fields are set independently. This group has ten rows.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "دریافت", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "نقد و واگذاری اسناد دریافتنی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "وصول و برگشتی اسناد دریافتنی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "عودت و حقوقی کردن اسناد دریافتنی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "اول دوره اسناد دریافتنی نزد صندوق", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "اول دوره اسناد دریافتنی نزد بانک", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "اول دوره اسناد دریافتنی برگشتی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "گزارش سررسید اسناد دریافتنی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "دفتر اسناد دریافتنی", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "دریافت", .ZirMenu = "گزارش شورا", .Noe = "مشاهده"})

            ' This is the last group, four rows. After it the list holds 97 or 99 entries,
            ' depending on NoeMali.
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "درآمد", .ZirMenu = "ثبت درآمد", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "درآمد", .ZirMenu = "ثبت فیش", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "درآمد", .ZirMenu = "مرور درآمد", .Noe = "مشاهده"})
            list.Add(New tablecols With {.IdKarbar = Frm_K_User.TextBox1.Text, .Sys = "حسابداری", .Menu = "درآمد", .ZirMenu = "ریز درآمد", .Noe = "مشاهده"})
            ' enter1 is called only on the ticked path, after every Add, so it runs against the
            ' finished list. The unticked path leaves the list empty and makes no call.
            enter1()
        End If

    End Sub
End Class
