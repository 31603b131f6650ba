' Turns five-character numeric code strings into fixed Persian label text, using two shared lookup
' functions on the partial class set_data, one per code table. Each function walks an If/ElseIf
' chain from the top and compares the argument with each literal, using the text comparison mode
' set on this line. It returns the label of the first match, or an empty string when none matches.
' The two tables share no codes, so a caller must pass the code to the function for the table it
' came from. Neither function keeps state, so they can be called in any order.
Option Compare Text

Partial Public Class set_data
    ''' <summary>
    ''' Codes in this table begin with 1, 2, 3 or 4 and are grouped by their first three characters,
    ''' for example 101xx, 203xx and 313xx. The argument is not trimmed or parsed, so "10101"
    ''' matches but "10101 " with a trailing space does not. A code passed as Nothing compares as an
    ''' empty string under Visual Basic rules, matches no literal and falls through to the Else
    ''' branch.
    ''' </summary>
    Public Shared Function NameHazineEdari(ByVal code As String) As String
        ' Each literal appears once in the chain, so the order of the tests changes no result. It
        ' only decides how many comparisons run: "10101" returns after one test, while "42003" is
        ' compared against every earlier literal first.
        If code = "10101" Then
            Return "حقوق يا حق‌الزحمه دهيار"
        ElseIf code = "10102" Then
            Return "حقوق كاركنان مأمور به خدمت"
        ElseIf code = "10103" Then
            Return "حقوق كاركنان قراردادي"
        ElseIf code = "10104" Then
            Return "حقوق كارگران روزمزد"
        ElseIf code = "10199" Then
            ' The same label is returned for 10199, 10299, 20399, 20499, 31399, 41899 and 41999,
            ' so the mapping cannot be reversed from a label back to a single code.
            Return "ساير"
        ElseIf code = "10201" Then
            Return "مزاياي دهيار"
        ElseIf code = "10202" Then
            Return "مزاياي كاركنان مأمور به خدمت"
        ElseIf code = "10203" Then
            Return "مزاياي كاركنان قراردادي"
        ElseIf code = "10204" Then
            Return "مزاياي كارگران روزمزد"
        ElseIf code = "10205" Then
            Return "فوق‌العاده، اضافه كار ساعتي، جمعه كاري و نوبت‌كاري"
        ElseIf code = "10206" Then
            Return "حق بازنشستگي، حق بيمه تأمين اجتماعي، حق بيمه درماني و ..."
        ElseIf code = "10207" Then
            Return "كمكهاي غيرنقدي، كمك عائله‌مندي، بن كالاهاي اساسي كارگران و هزينه ناهار"
        ElseIf code = "10208" Then
            Return "پاداش و عيدي"
        ElseIf code = "10299" Then
            Return "ساير"
        ElseIf code = "20301" Then
            Return "مأموريت و هزينه سفر"
        ElseIf code = "20302" Then
            Return "حمل و نقل و پست"
        ElseIf code = "20399" Then
            Return "ساير"
        ElseIf code = "20401" Then
            Return "اجاره ساختمان"
        ElseIf code = "20402" Then
            Return "اجاره زمين"
        ElseIf code = "20403" Then
            Return "كرايه ماشين هاي اداري و خدماتي"
        ElseIf code = "20404" Then
            Return "كرايه ماشين‌آلات و وسائط نقليه"
        ElseIf code = "20499" Then
            Return "ساير"
        ElseIf code = "20501" Then
            Return "نگهداري و تعميرات جزئي ساختمان و تأسيسات"
        ElseIf code = "20502" Then
            Return "نگهداري و تعميرات وسايل اداري و خدماتي"
        ElseIf code = "20503" Then
            Return "نگهداري و تعميرات ماشين آلات و وسائط نقليه"
        ElseIf code = "20504" Then
            Return "هزينه چاپ اوراق، دفاتر، نشريات، آگهي و عكس"
        ElseIf code = "20505" Then
            Return "هزينه جشن، پذيرايي، سوگواري و افطاري و برنامه هاي فرهنگي"
        ElseIf code = "20506" Then
            Return "هزينه‌هاي آموزشي"
        ElseIf code = "20507" Then
            Return "هزينه‌هاي بانكي (كارمزد، بهاي دسته چك، اوراق بهادار، حواله بانكي)"
        ElseIf code = "20508" Then
            Return "حق‌الجلسه، حق كارشناسي، حق‌التدريس، حق حسابرسي"
        ElseIf code = "20509" Then
            Return "هزينه رفاهي كاركنان"
        ElseIf code = "20510" Then
            Return "هزينه بيمه دارائيهاي ثابت"
        ElseIf code = "20511" Then
            Return "هزينه بيمه اهالي"
        ElseIf code = "20512" Then
            Return "خدمات اتلاف و مبارزه با جانوران موذي"
        ElseIf code = "20513" Then
            ' Codes 20513 and 20515 return dash-wrapped text rather than an empty string. A caller
            ' that treats "" as an unknown code will count these as known codes.
            Return "----- حذف ------"
        ElseIf code = "20514" Then
            Return "بيمه جامع مسئوليت مدني"
        ElseIf code = "20515" Then
            Return "----- حذف ------"
        ElseIf code = "20599" Then
            Return "ساير خدمات قراردادي"
        ElseIf code = "20601" Then
            Return "سوخت ماشين آلات و وسائط نقليه"
        ElseIf code = "20602" Then
            Return "آب بها و تلفن"
        ElseIf code = "20603" Then
            Return "بهاي برق مصرفي"
        ElseIf code = "20604" Then
            Return "سوخت دستگاههاي حرارتي"
        ElseIf code = "20699" Then
            ' Code 20699 returns a run of dots. This is non-empty, so it is also reported as a
            ' known code.
            Return ".........."
        ElseIf code = "20701" Then
            Return "خريد لوازم جزئي ساختمان"
        ElseIf code = "20702" Then
            Return "خريد لوازم مصرفي اداري و خدماتي"
        ElseIf code = "20703" Then
            Return "خريد لوازم يدكي ماشين آلات و وسايط نقليه"
        ElseIf code = "20704" Then
            Return "خريد بذر و نهال ، سم و لوازم باعباني"
        ElseIf code = "20705" Then
            Return "خريد لوازم تنظيف"
        ElseIf code = "20706" Then
            Return "خريد تابلو و پلاك راهنما"
        ElseIf code = "20707" Then
            ' After 20707 the chain jumps straight to the 310xx group. A code such as "20799"
            ' therefore reaches the Else branch and gets an empty string.
            Return "ساير مواد و لوازم مصرفي"
        ElseIf code = "31001" Then
            Return "خريد ساختمان"
        ElseIf code = "31002" Then
            Return "خريد زمين"
        ElseIf code = "31003" Then
            Return "حقوق و امتيازات"
        ElseIf code = "31101" Then
            Return "بازسازي،تعميرات اساسي ساختمان و تاسيسات"
        ElseIf code = "31201" Then
            Return "خريد ماشين آلات و وسايط نقليه"
        ElseIf code = "31203" Then
            ' Only 31201 and 31203 are listed in the 312xx group, so "31202" falls through to the
            ' empty result.
            Return "ساير لوازم فني و تجهيزات اداري و خدماتي"
        ElseIf code = "31301" Then
            Return "لوازم مصرف نشدني اداري"
        ElseIf code = "31302" Then
            Return "حيوانات و نباتات"
        ElseIf code = "31303" Then
            Return "كتاب"
        ElseIf code = "31304" Then
            Return "تجهيز دهياريها به سيستم هاي كامپيوتري"
        ElseIf code = "31399" Then
            Return "ساير"
        ElseIf code = "41601" Then
            Return "تامين اعتبارات بودجه شوراي اسلامي روستا"
        ElseIf code = "41602" Then
            Return "كمك به خسارت ديدگان حوادث غيرمترقبه"
        ElseIf code = "41702" Then
            Return "كمكها و اعانات به مستمندان"
        ElseIf code = "41703" Then
            Return "كفن و دفن اموات بلاصاحب"
        ElseIf code = "41801" Then
            Return "جرائم و هزينه ديركرد"
        ElseIf code = "41802" Then
            Return "كارمزد وام"
        ElseIf code = "41803" Then
            Return "بازپرداخت اقساط وام دريافتي از بانكها"
        ElseIf code = "41899" Then
            Return "ساير"
        ElseIf code = "41901" Then
            Return "پرداخت به كاركنان غيرشاغل"
        ElseIf code = "41902" Then
            Return "حق سنوات ماههاي كاري خاتمه خدمت كاركنان"
        ElseIf code = "41999" Then
            Return "ساير"
        ElseIf code = "42001" Then
            ' The 420xx codes are the last group tested. Any code numerically above 42003 cannot
            ' match anything here.
            Return "ديون با محل"
        ElseIf code = "42002" Then
            Return "ديون بلامحل"
        ElseIf code = "42003" Then
            Return "تعهدات"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Codes in this table end in 0 and step by 10 within each three-character group: 31010, 31020,
    ''' 31030, then 32010 and so on. This is a separate code set from the first function. For
    ''' example, "31001" gets a label there but returns an empty string here, while "31010" returns
    ''' the first label here.
    ''' </summary>
    Public Shared Function NameHazineOmrani(ByVal code As String) As String
        ' As in the first function, every literal is unique, so the first match is the only match.
        ' The position of a code in the chain only affects how many comparisons run before it
        ' returns.
        If code = "31010" Then
            Return "طرح تهيه و اجراي طرحهاي هادي روستايي"
        ElseIf code = "31020" Then
            Return "طرح تملك اراضي و املاك مورد نياز اجراي توسعه و عمران روستايي"
        ElseIf code = "31030" Then
            Return "طرح مطالعات مسايل روستايي"
        ElseIf code = "32010" Then
            Return "طرح احداث كانالهاي دفع آبهاي سطحي"
        ElseIf code = "32020" Then
            Return "طرح بهسازي مسيل‌هاي داخل روستا"
        ElseIf code = "32030" Then
            Return "طرح مرمت و پوشش انهار"
        ElseIf code = "32040" Then
            Return "طرح لوله گذاري، تعميرات و نگهداري و تجهيز امور آب شرب"
        ElseIf code = "33010" Then
            Return "طرح بهسازي معابر"
        ElseIf code = "33020" Then
            Return "طرح احداث و تكميل پل روي رودخانه"
        ElseIf code = "33030" Then
            Return "طرح روشنايي معابر و جابجايي تيرهاي برق"
        ElseIf code = "33040" Then
            Return "طرح خريد،‌نصب و نگهداري تابلو ها و علائم مسير"
        ElseIf code = "33050" Then
            Return "طرح احداث و خريد سايبان، ايستگاه اتوبوس و پاركينگهاي عمومي"
        ElseIf code = "33060" Then
            Return "برف روبي و شن ريزي و ايمن سازي معابر"
        ElseIf code = "33070" Then
            ' Code 33070 returns dash-wrapped text rather than an empty string, the same pattern
            ' as 20513 and 20515 in the first function.
            Return "--حذف--------"
        ElseIf code = "34010" Then
            Return "طرح احداث و تكميل تأسيسات آتش‌نشاني"
        ElseIf code = "34020" Then
            Return "طرح سيل‌بند، سيل برگردان و ديوار ساحلي"
        ElseIf code = "34030" Then
            Return "لايروبي و نگهداري كانال ها، مسيل ها و انهار"
        ElseIf code = "35010" Then
            Return "طرح احداث پارك، ايجاد فضاي سبز، كمربند سبز و درختكاري در معابر"
        ElseIf code = "35020" Then
            Return "طرح احداث مراكز انباشت و بازيافت زباله و دفن، سوزاندن و تبديل زباله به كود آلي"
        ElseIf code = "35030" Then
            Return "طرح ساخت،خريد و نصب سطل زباله"
        ElseIf code = "35040" Then
            Return "زيباسازي محيط روستا"
        ElseIf code = "35050" Then
            Return "توسعه و نگهداري فضاي سبز"
        ElseIf code = "35060" Then
            Return "ساماندهي بافتهاي فرسوده"
        ElseIf code = "35070" Then
            Return "جمع آوري و بازيافت پسماند عادي و رفت و روب معابر"
        ElseIf code = "36010" Then
            Return "طرح احداث اماكن ورزشي"
        ElseIf code = "36020" Then
            Return "طرح احداث فضاهاي فرهنگي"
        ElseIf code = "36030" Then
            Return "ساير فضاهاي ورزشي، فرهنگي، توريستي"
        ElseIf code = "37010" Then
            Return "طرح خريد، احداث، تكميل و توسعه ساختمانهاي اداري"
        ElseIf code = "37020" Then
            Return "طرح احداث و تكميل حمامهاي بهداشتي"
        ElseIf code = "37030" Then
            Return "طرح احداث توالت‌هاي عمومي"
        ElseIf code = "37040" Then
            Return "طرح احداث و تكميل بازارهاي محلي و ميادين ميوه و تره‌بار"
        ElseIf code = "37050" Then
            Return "طرح احداث و تكميل مجتمع كارگاهي"
        ElseIf code = "37060" Then
            Return "طرح احداث و تكميل غسالخانه و ساماندهي گورستان"
        ElseIf code = "38010" Then
            Return "طرح احداث هتل، متل و رستوران"
        ElseIf code = "38020" Then
            Return "طرح احداث و تكميل سردخانه و كارخانه يخسازي"
        ElseIf code = "38030" Then
            Return "طرح احداث و تكميل نانوايي"
        ElseIf code = "38040" Then
            Return "طرح احداث كارخانه آسفالت و تجهيزات مربوطه"
        ElseIf code = "38050" Then
            Return "طرح احداث تأسيسات سنگ‌شكن و توليد شن و ماسه"
        ElseIf code = "38060" Then
            Return "طرح احداث كارگاههاي توليد تيرچه بلوك و تجهيزات مربوطه"
        ElseIf code = "38070" Then
            Return "طرح احداث ساير كارگاهها و كارخانجات توليد مصالح ساختماني"
        ElseIf code = "38080" Then
            Return "طرح احداث انبارها و سيلوهاي نگهداري مصالح ساختماني"
        ElseIf code = "38090" Then
            Return "طرح احداث باسكول"
        ElseIf code = "38100" Then
            ' Codes 38100, 38110 and 38120 carry the 38 group on past 38090. This is because the
            ' step of 10 continues into a fourth digit.
            Return "ساير طرحهاي توليدي"
        ElseIf code = "38110" Then
            Return "طرح احداث مراکز تفريحي،گردشگري و چندمنظوره درامد زا"
        ElseIf code = "38120" Then
            Return "طرح خريد و تعميرات اساسي ماشين الات عمراني"
        Else
            Return ""
        End If
    End Function
End Class
