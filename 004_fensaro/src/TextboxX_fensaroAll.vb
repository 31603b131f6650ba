' A DotNetBar TextBoxX subclass whose behaviour is set by two enum properties: TypeAll picks an
' input mode and NoeEjbariAll marks the field as required. In digit modes KeyPress drops non-digit
' characters. In amount modes TextChanged rewrites the text with thousands separators and keeps
' the plain number in Tag. In the Shamsi date mode TextChanged inserts slashes, while KeyDown and
' Leave reject text that shamsi_to_miliadi.tabdil plus IsDate cannot read as a date. An empty
' required field is painted LemonChiffon, and several events repeat that check so the colour
' follows the text.
Imports DevComponents.DotNetBar.Controls

Imports System.Globalization
Public Class TextboxX_fensaroAll
    Inherits TextBoxX

    ''' <summary>
    ''' Starts at the zero value Normal_Persian, which matches the DefaultValue attribute on the
    ''' property.
    ''' </summary>
    Private myTypeAll As TypeAll
    ''' <summary>
    ''' Starts at the zero value GerEjbari; only the Ejbari member turns on the required-field
    ''' checks.
    ''' </summary>
    Private myNoeEjbariAll As NoeEjbariAll

    <System.ComponentModel.DefaultValue("Normal_Persian")> _
    <System.ComponentModel.Description("وقتی نوع جدا کننده انتخاب شود مقدار بدون ویرگول(مقدار عددی تکست باکس)از تگ تکست باکس قابل بازیابی است")> _
    Public Property TypeAll() As TypeAll
        Get
            Return myTypeAll
        End Get
        Set(ByVal value As TypeAll)
            myTypeAll = value
        End Set
    End Property

    Public Property NoeEjbariAll() As NoeEjbariAll
        Get
            Return myNoeEjbariAll
        End Get
        Set(ByVal value As NoeEjbariAll)
            myNoeEjbariAll = value
        End Set
    End Property

    ''' <summary>
    ''' ChangeUICues, ControlAdded, TextChanged, Validated and VisibleChanged all run this same
    ''' rule: required and blank (spaces only counts as blank) gives LemonChiffon, anything else
    ''' gives White.
    ''' </summary>
    Private Sub TextboxX_fensaro_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles Me.ChangeUICues
        If myNoeEjbariAll = NoeEjbariAll.Ejbari Then
            If Me.Text.Trim = "" Then
                Me.BackColor = Color.LemonChiffon

            Else
                Me.BackColor = Color.White
            End If
        Else
            Me.BackColor = Color.White
        End If
    End Sub

    Private Sub TextboxX_fensaro_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded
        If myNoeEjbariAll = NoeEjbariAll.Ejbari Then
            If Me.Text.Trim = "" Then
                Me.BackColor = Color.LemonChiffon

            Else
                Me.BackColor = Color.White
            End If
        Else
            Me.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' On focus, the two Normal modes switch the keyboard to that culture's input language, and the
    ''' date mode limits input to 10 characters, the length of the ####/##/## pattern. Other modes
    ''' leave the layout alone.
    ''' </summary>
    Private Sub TextboxX_fensaro_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        If myTypeAll = TypeAll.Normal_English Then
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New CultureInfo("En"))
        ElseIf myTypeAll = TypeAll.Normal_Persian Then
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New CultureInfo("Fa"))
        ElseIf myTypeAll = TypeAll.shamsi_date Then
            Me.MaxLength = 10
        End If
    End Sub

    Private Sub TextboxX_fensaro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' VB's And does not short-circuit, so shamsi_to_miliadi.tabdil and IsDate run on every key
        ' press in every mode. The branch acts only on Enter in the date mode when the converted
        ' text is not a date.
        If myTypeAll = TypeAll.shamsi_date And Not IsDate(shamsi_to_miliadi.tabdil(Me.Text)) And e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' A non-empty bad date always gets an error. An empty one gets an error only when the
            ' field is required; otherwise the method returns and leaves the box as it is.
            If Not Me.Text.Trim = "" Then


                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ElseIf myNoeEjbariAll = NoeEjbariAll.Ejbari Then

                Pmsgbox.ShowMessage(1, "لطفا تاریخ را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Return
            End If
            ' After a message the text is cleared and focus returned, so the whole date is typed
            ' again.
            Me.SelectAll()
            Me.Clear()
            Me.Focus()
        ElseIf myNoeEjbariAll = NoeEjbariAll.Ejbari And Not (myTypeAll = TypeAll.shamsi_date) And Me.Text.Trim = "" And e.KeyCode = Keys.Enter Then
            e.Handled = True

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد نماید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Focus()

        End If
    End Sub

    Private Sub TextboxX_fensaro_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Filtering covers these three modes only; setting KeyChar to Chr(0) discards the typed
        ' character.
        If myTypeAll = TypeAll.Numeric Or myTypeAll = TypeAll.separators Or myTypeAll = TypeAll.NumericBaSefr Then

            ' In Numeric mode a first "0" is dropped. Typing "0" into an empty box gives nothing,
            ' but the 0 of "10" stays because the text is no longer blank.
            If myTypeAll = TypeAll.Numeric And Me.Text.Trim = "" And e.KeyChar = "0" Then
                e.KeyChar = Chr(0)
            End If
            'مجاز به فرستادن اعداد به تکست باکس هستیم
            If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 Then
                ' Only digits and Backspace (code 8) pass. Delete raises KeyDown rather than
                ' KeyPress, so it is unaffected.
                e.KeyChar = Chr(0)
            End If
        End If

    End Sub

    Private Sub TextboxX_fensaro_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Up and Down select all the text in any box. Enter does so only in single-line boxes.
        If (Not Me.Multiline And (e.KeyCode = Keys.Enter)) Or (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up) Then Me.SelectAll()

    End Sub
    Private Sub TextboxX_fensaro_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        ' Leaving with an unreadable date empties the box. In every other case the keyboard is set
        ' to Persian, even after an English-mode field.
        If myTypeAll = TypeAll.shamsi_date And Not IsDate(shamsi_to_miliadi.tabdil(Me.Text)) Then
            Me.Clear()
        Else
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New CultureInfo("Fa"))
        End If

    End Sub

    Private Sub TextboxX_fensaro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' PriceInt (an amount in whole rials, the decree's total pay) is shown and kept the same way.
        If myTypeAll = TypeAll.separators Or myTypeAll = TypeAll.PriceInt Then
            ' Commas are stripped, Val reads the leading number, and the pattern puts the commas
            ' back, so "12345" becomes "12,345". An empty box stays "" because # placeholders
            ' print nothing for 0.
            Me.Text = Format(Val(Replace(Me.Text, ",", "")), "###,###,###,###")
            ' Tag holds the number without separators, e.g. 12345 for "12,345", or 0 for an empty
            ' box.
            Me.Tag = Val(Replace(Me.Text, ",", ""))
            ' Reassigning Text moves the caret, so it is put back at the end for the next
            ' keystroke.
            Me.SelectionStart = Len(Me.Text)
        End If
        If myTypeAll = TypeAll.shamsi_date Then
            ' Slashes are stripped and the pattern puts them back, so "12345678" becomes
            ' "1234/56/78". A zero value formats to "//", which this test clears on the next
            ' TextChanged.
            If Not Trim(Me.Text) = "//" And Not Trim(Me.Text) = "" Then
                Me.Text = Format(Val(Replace(Me.Text, "/", "")), "####/##/##")
                Me.SelectionStart = Len(Me.Text)
            Else
                Me.Clear()
            End If
        End If

        If myNoeEjbariAll = NoeEjbariAll.Ejbari Then
            If Me.Text.Trim = "" Then
                Me.BackColor = Color.LemonChiffon

            Else
                Me.BackColor = Color.White
            End If

        Else
            Me.BackColor = Color.White
        End If
    End Sub

    Public Sub New()
        MyBase.New()

        ' While the constructor runs, myNoeEjbariAll still holds GerEjbari, so this always sets
        ' White. The property setter does not recolour, so a later assignment shows only when one
        ' of the colour events fires.
        If myNoeEjbariAll = NoeEjbariAll.Ejbari Then
            If Me.Text.Trim = "" Then
                Me.BackColor = Color.LemonChiffon
            Else
                Me.BackColor = Color.White
            End If
        Else
            Me.BackColor = Color.White
        End If
    End Sub

    Private Sub TextboxX_fensaro_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated
        If myNoeEjbariAll = NoeEjbariAll.Ejbari Then
            If Me.Text.Trim = "" Then
                Me.BackColor = Color.LemonChiffon
            Else
                Me.BackColor = Color.White
            End If
        Else
            Me.BackColor = Color.White
        End If
    End Sub

    Private Sub TextboxX_fensaro_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If myNoeEjbariAll = NoeEjbariAll.Ejbari Then
            If Me.Text.Trim = "" Then
                Me.BackColor = Color.LemonChiffon
            Else
                Me.BackColor = Color.White
            End If
        Else
            Me.BackColor = Color.White
        End If
    End Sub

End Class

''' <summary>
''' The control tests only Normal_Persian, Normal_English, Numeric, NumericBaSefr, separators,
''' PriceInt and shamsi_date. Every other member gets no filtering or formatting, only the Leave
''' handler's switch to Persian input. NumericBaSefr differs from Numeric only in allowing a leading
''' zero.
''' </summary>
Public Enum TypeAll
    Normal_Persian
    Normal_English
    Numeric
    NumericBaSefr
    separators
    shamsi_date
    Code
    Range
    [String]
    Oper_Num
    عدد_ده_رقمی
    رشته_ی_کامل
    تاریخ_کامل
    تاریخ
    Str
    متن
    عددی
    Sim
    AdadEnglish
    Adad
    STR_ALL
    Val_All
    Matn
    enteakhabi
    ada
    PriceInt
    txt
    Farsi
    Hame
    Text
    عدد_و_حرف
    عدد_حقیقی
    کد
    Adadi
    شماره
    FreeText
    other
    All
    sal
    dagige
    namad
    string_
    Tarikh
    MainTextbox
    Matni
    Inter
    None
    NORMAL
    Tarikh_Shamsi
    Calendar_Shamsi
    txt_all
    txt_num
    [Decimal]
    AllowPersianAlphabet
    noaa
    Fasele
    Matn_Sade
    miladi
    fAllen_Number
    search
    متنی
    Adad_Manfi
    [Char]
    Colld
    Caracter
    StringNumber
    Persian
    HameKarakteran
    real
    number_N
    Fars
    All_Charecters
    Maten
    Harf
    L
    LookUp_F1
    Varchar
    Lettter
    English
    HasAdadnevisi
    HasPishShomare
    Shenase_Meli
    Other_Char
    Radif_Ok
    Number_Sign
    StrAdad
    FloatNum
    AllChars
    eghtesadi
    StrType
    Hich
    username
    Mablagh
    String1
    num3
    Text1
    HesabMoin
    [Nothing]
    NumberFloat
    NumberAndText
    code_dore
    cod_varedat
    Shomare
    TextBox_reshte
    TextBox_adad
    No
    Letter
    Defult
    AdadTarikh
    Adadi_FaqatMosbat
    Adadi_bedonemaghadirmanfi
    Address
    AllConvertNumberFC7
    Amount
    Any
    CodeMeli
    Currency
    DateAdad
    Date_Live
    Digit
    Dorost
    [Double]
    English_Number
    Eqamat_ححص
    FaDigits
    FarsiAddad
    Floating
    General
    Gheymat
    Horof
    InPutPersian
    JustNumbers
    Lookup
    Ltr
    Mablagh_OnlyPlus
    Mobile
    Motn
    NationalCode
    NikAdadi
    Not_Letter
    Numargative
    Number0
    Number0Minus
    NumberC
    NumberD
    NumberMinus
    NumberType
    Number_English
    Number_Zarib
    OnlyInt
    PDate
    Padding_a_5
    PersianDate
    PoolFormat
    Price_Parakandeh
    Rial
    Rtl
    ShamsiDate
    Standard
    Start03_Number
    StringCharNumber
    Strings
    TarikhShamsi__Saate_1395_11_21______15_25
    Telephone
    TextFaAdadFreeSpace
    Web_Names
    decimalDigit
    float_Separator3
    انگلیسی_و_فارسی_با_فاصله
    رقم
    زمان
    عدد
    عدد_صحیح_مثبت
    مبلغ
    نام
    چیزی_نیست
    ' The same mode under the names the forms give it: the forms' full Shamsi dates (MaxLength 10).
    YearMonthDay = shamsi_date
    ''' <summary>
    ''' Each alias shares its target's value, so the control's comparisons with shamsi_date,
    ''' separators, NumericBaSefr or Numeric also match these names.
    ''' </summary>
    [Date] = shamsi_date
    DatePersian = shamsi_date
    TarikhShamsi = shamsi_date
    Shamsi = shamsi_date
    dte2 = shamsi_date
    time = shamsi_date
    ' The same mode under the names the forms give it: amounts the forms read back with the commas stripped or from Tag.
    Money = separators
    Pol = separators
    Pool = separators
    Mablag = separators
    MablaghPool = separators
    Price = separators
    ' The same mode under the names the forms give it: codes and whole numbers, digits only.
    number = NumericBaSefr
    Numeric_Onvan = NumericBaSefr
    Num = NumericBaSefr
    Int = NumericBaSefr
    [integer] = NumericBaSefr
    IntegerOnly = NumericBaSefr
    IntegerNumeric = NumericBaSefr
    Number_int = NumericBaSefr
    NumberOnly = NumericBaSefr
    onlyNumber = NumericBaSefr
    Numbers = NumericBaSefr
    فقط_عدد = NumericBaSefr
    Shomareii_int = NumericBaSefr
    intMust = NumericBaSefr
    ' The same mode under the names the forms give it: natural numbers, digits with no leading zero.
    NumberNatural = Numeric
    NumberPositive = Numeric
    عددطبیعی = Numeric
    Adad_Bedoon_Manfi = Numeric
End Enum

''' <summary>
''' The control compares only against Ejbari. Every other member, whatever its name, leaves the
''' field optional with a White background.
''' </summary>
Public Enum NoeEjbariAll
    GerEjbari
    Ejbari
    Islami
    None
    Code
    ندارد
    Haddeaksar
    عددی
    TextBox
    بدون_استفاده
    Hich
    Perosni
    IranSellInput
    TypingNoramal
    NotEjbari
    normal
    Mojaz
    Monasebi
    HarfFarsi
    Gheire_Ejbari
    Azad
    ALL
    [Nothing]
    Persian
    MustDeployed
    Fasele
    Gheyrejbari
    hesab
    ElzamiMadi
    Gereftan
    Gheyre_Ejbari
    Ekhtiari
    HichNabashad
    HichKodam
    عادی
    Gheyrekhali
    DeActive
    GheyremojazAdadvaHoroof
    عدد_صحیح
    غیر
    Text
    [ReadOnly]
    EjbariNist
    çizi
    Default_
    Hame
    EjbariNadarad
    TagrikhShamsi
    Eghtesadi
    Daramadi
    تک_خانه_ای
    عمومی
    NO
    Matn
    Digit_manfi
    IsValidtext
    Erth_Chekad
    Bed_Bes
    هردو
    Automatic
    Hamegi
    Empty
    Adad
    Adadi
    AdadiManfi
    Add
    Adi
    AllNotJustEjbari
    AlphaNumeric
    Any
    Edad
    Editable
    ElzamiGheyreTahrir
    Elzamikhersousa
    EngPas
    Free
    GheyreEjbari
    Gheyrefaal
    Jostokhoo
    JustHoroof
    Miness
    Mored
    Noe1
    NotEmpty
    NotRequired
    NumbericEn
    NumericPorsant
    [Optional]
    Read
    Requird
    Required
    Sabt
    SadayeAdadi_FaqatMosbat_BaMamiz
    SendVirgoolBayGani
    Shomare
    TextAll
    TextBoxNumeric
    TextBoxX
    Write
    Yes
    تاریخ_و_زمان
    لاتین_بزرگ_و_کوچک
    مقدار_وارد_شود
    همه_مجاز_هستند
End Enum
