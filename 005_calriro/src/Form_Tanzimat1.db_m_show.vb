Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens with the unit's saved settings (samat, the send options) and, where the caller set Tag
    ''' (Bravara's settings: -2 the signatories, 1 value-added tax), on that tab.
    ''' </summary>
    Private Sub Form_Tanzimat1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Encryptor = New Encrypt
        db_m_show()
        db_pish_farz_show()
        If Val(Tag & "") = -2 Then TabControl1.SelectedTab = TabItem2
        If Val(Tag & "") = 1 Then TabControl1.SelectedTab = TabItem7
    End Sub

    ''' <summary>
    ''' Fills the option controls from the current unit's samat row and the send options from the
    ''' system shercat row: the values the controls' own handlers write there.
    ''' </summary>
    Public Sub db_m_show()
        Dim dt As New DataTable
        Using cmd As New SqlCommand("select * from samat where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
            AddCodeParameters(cmd)
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            SetCheck(c1, r, "h_v")
            SetCheck(c2, r, "h_m")
            SetCheck(c3, r, "h_p")
            SetCheck(c4, r, "h_b")
            SetCheck(c5, r, "h_ch")
            SetCheck(CheckBox1, r, "kotrol_sh_chek")
            SetCheck(CheckBox2, r, "new_sanad")
            SetCheck(CheckBox3, r, "tadad_chap_barge_chek")
            SetCheck(CheckBox4, r, "PishnahadDarvagh")
            SetCheck(CheckBox8, r, "PakupVaSanad")
            SetCheck(CheckBox9, r, "ControlDateSanad")
            SetCheck(CheckBox10, r, "SabtSortAglam")
            SetCheck(CheckBox11, r, "showMarkazHazineh")
            SetCheck(CheckBox12, r, "ChapDarvaghSanadHazine")
            SetCheck(CheckBox15, r, "CopySharhAsRadifGabl")
            SetCheck(CheckBox16, r, "NomayeshShomareSanadDarChap")
            SetCheck(CheckBox17, r, "NomayeshSotonNameHesabDarSanad")
            SetCheck(CheckBox19, r, "DateDarGozaresh")
            SetCheck(CheckBox20, r, "formatjadisabtbodjeOmrani")
            SetCheck(CheckBox21, r, "copysharhkoliSoratrize")
            SetCheck(CheckBox26, r, "MazadInBodje")
            SetCheck(CheckBox27, r, "NEShSo")
            SetCheck(CheckBox30, r, "SabtSanadN")
            SetCheck(CheckBox31, r, "MazadInBodjeM")
            SetCheck(CheckBox32, r, "SabtDateMSoratriz")
            SetCheck(CheckBox33, r, "AdamSabtSanadBaKhali")
            SetCheck(CheckBox36, r, "copynamekaladasharh")
            SetCheck(ch1, r, "AmzakonandeDaryaft")
            SetCheck(ch2, r, "AmzakonandePardakht")
            SetCheck(ch3, r, "AmzakonandeDafater")
            SetCheck(ch4, r, "AmzakonandeTaraz")
            SetCheck(ch5, r, "EmzaSanad")
            SetCheck(c6, r, "TakrarArtiklSanad")
            SetCheck(c7, r, "KontrolSabtDaramadha")
            SetCheck(C11, r, "CopySharhKoli")
            SetCheck(C12, r, "CopyNameHesab")
            SetIndex(ComboBox4, r, "SheklChapDaryaft", 0)
            SetIndex(ComboBox5, r, "SheklChapListbank", 0)
            SetIndex(ComboBox6, r, "FormatSanadhazine", 0)
            SetIndex(ComboBox7, r, "NoeChepSanad", 0)
            SetIndex(ComboBox8, r, "SortListBank", 0)
            SetIndex(ComboBox9, r, "TabileArgamBeMelion", 0)
            SetIndex(ComboBox10, r, "FormaResidChek", 0)
            SetIndex(ComboBox11, r, "sabtdaramad", 0)
            SetIndex(ComboBox12, r, "BabatDastorpardakht", 0)
            SetIndex(ComboBox14, r, "NoeDarvaghChek", 0)
            SetIndex(ComboBox15, r, "NoeTayedChek", 0)
            SetIndex(ComboBox17, r, "formatgabzanbar", 0)
            SetIndex(ComboBox18, r, "formatsoratmajles", 0)
            SetIndex(ComboBox19, r, "formatDarkhastKharid", 0)
            SetIndex(ComboBox21, r, "formatDarkhastSanad", 0)
            SetIndex(C10, r, "NoeChapFish", 0)
            ' kontrol_boje, kotrol_sh_fish and chap are stored 1-based (0 = none), see Button4_Click.
            SetIndex(ComboBox1, r, "kontrol_boje", 1)
            SetIndex(ComboBox2, r, "kotrol_sh_fish", 1)
            SetIndex(ComboBox13, r, "chap", 1)
            Try
                If dt.Columns.Contains("h_c") Then t11.Text = Val(r("h_c").ToString)
            Catch ex As Exception
            End Try
            Try
                If dt.Columns.Contains("sarrasid_chek_daryafti") Then TextBox9.Text = r("sarrasid_chek_daryafti").ToString.Trim
            Catch ex As Exception
            End Try
        End If

        SetErsal()
        Try
            c9.Checked = (Ersal = 1)
            TextboxX_fensaro3.Text = IIf(RozeErsal > 0, RozeErsal.ToString, "")
        Catch ex As Exception
        End Try
        Try
            Dim dts As DataTable = objDbfunctions.FunQry_sys("select TedadKol,TedadMoein,TedadT1,TedadT2,TedadV2 from shercat", ClsFunction.DataType.DataTable)
            If dts.Rows.Count > 0 Then
                TextboxX_fensaro4.Text = Val(dts.Rows(0)(0).ToString)
                TextboxX_fensaro5.Text = Val(dts.Rows(0)(1).ToString)
                TextboxX_fensaro6.Text = Val(dts.Rows(0)(2).ToString)
                TextboxX_fensaro7.Text = Val(dts.Rows(0)(3).ToString)
                TextboxX_fensaro8.Text = Val(dts.Rows(0)(4).ToString)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The coding tab (TabItem3): the year's default accounts (pish_farz, by slot r) with their
    ''' account's code and codes, the cells the account picker's Form_Tanzimat1 branch sets and saves.
    ''' </summary>
    Private Sub db_pish_farz_show()
        DataGridView1.Rows.Clear()
        For Each r As DataRow In ClsFunction.ParamTable("select r,name_h,code_h,code_g,code_k,code_m,code_t,code_t2 from pish_farz where salmali=@salmali and" & ClsFunction.UnitWhere & "order by r").Rows
            DataGridView1.Rows.Add(r.ItemArray.Select(Function(v) Trim(v & "")).ToArray())
        Next
    End Sub

    ' F1 on a default account opens the account picker, which sets and saves the row's account.
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode <> Keys.F1 Or DataGridView1.CurrentRow Is Nothing Then Exit Sub
        e.Handled = True
        Form_sanad_ha1a.s3 = ""
        Form_entakhab_hasab_asli.ShowDialog()
    End Sub

    Private Sub SetCheck(ByVal box As Object, ByVal r As DataRow, ByVal column As String)
        Try
            If r.Table.Columns.Contains(column) AndAlso Not IsDBNull(r(column)) Then
                box.Checked = CBool(Val(IIf(TypeOf r(column) Is Boolean, IIf(r(column), 1, 0), r(column)).ToString) <> 0)
            Else
                box.Checked = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetIndex(ByVal list As Object, ByVal r As DataRow, ByVal column As String, ByVal offset As Integer)
        Try
            If Not r.Table.Columns.Contains(column) OrElse IsDBNull(r(column)) Then Exit Sub
            Dim i As Integer = CInt(Val(r(column).ToString)) - offset
            If i >= 0 And i < list.Items.Count Then list.SelectedIndex = i
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the send flag and the sending deadline (days) from the system shercat row, decrypted
    ''' with the keys c9 and TextboxX_fensaro3 store them with. No row or an unreadable value gives 0.
    ''' </summary>
    Public Sub SetErsal()
        Ersal = 0
        RozeErsal = 0
        Try
            Dim enc As New Encrypt
            Dim dt As DataTable = objDbfunctions.FunQry_sys("select Ersal,RozeErsal from shercat", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0)(0)) Then
                    Ersal = CInt(Val(enc.DecryptText(System.Text.Encoding.UTF8.GetString(dt.Rows(0)(0)), "123Ersal")))
                End If
                If Not IsDBNull(dt.Rows(0)(1)) Then
                    RozeErsal = CInt(Val(enc.DecryptText(System.Text.Encoding.UTF8.GetString(dt.Rows(0)(1)), "123RozeErsal")))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Signatories tab: clears the entry boxes and lists the current unit's signatories.
    ''' </summary>
    Private Sub reset()
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        Try
            Dim dt As New DataTable
            Using cmd As New SqlCommand("select code,amzakonade,semat,name,date_as,date_ta from amzakonadegan where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by code", ClsFunction.setcon())
                AddCodeParameters(cmd)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
            DataGridView2.AutoGenerateColumns = False
            DataGridView2.DataSource = dt
            Dim names() As String = {"code", "amzakonade", "semat", "name", "date_as", "date_ta"}
            For i As Integer = 0 To Math.Min(names.Length, DataGridView2.Columns.Count) - 1
                DataGridView2.Columns(i).DataPropertyName = names(i)
            Next
        Catch ex As Exception
        End Try
        t1.Focus()
    End Sub

    ''' <summary>
    ''' Value-added tax tab: clears its entry boxes, options and list.
    ''' </summary>
    Private Sub reset2()
        For Each t As Object In New Object() {t6, t7, t8, t9, t10, t12}
            Try
                t.Text = ""
            Catch ex As Exception
            End Try
        Next
        CheckBox23.Checked = False
        CheckBox24.Checked = False
        CheckBox25.Checked = False
        DataGridView4.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Called by the chart of accounts as it opens, before it reads the coding: the settings it
    ''' depends on are read afresh from samat and shercat.
    ''' </summary>
    Public Sub setCoding()
        db_m_show()
    End Sub
End Class
