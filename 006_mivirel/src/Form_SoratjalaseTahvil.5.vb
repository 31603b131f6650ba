' Loads, totals and writes back one record of the SoratjalaseTahvil tables, chosen by code_a and
' code_g and limited to noe='b' and the shartsalmalideh condition. db_show fills DataGridView1 by
' fixed column index and puts the quantity and amount totals into TextBox5 and TextBox4. sabt1
' writes header fields to SoratjalaseTahvil1 and takes sum_k from TextBox4. sabt2 writes the
' grid's current row to SoratjalaseTahvil2 by reading the same column indices. Both writes run
' only while TextBox1 matches TextBox22, and both use the shared Form_voroda.con, which must
' already be open. The closing handler blocks closing while the record has rows and TextBox10 is
' empty, then resets the record number and the connection's database.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports system.Data
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid for the record in TextBox7 (code_a) and TextBox1 (code_g), then refreshes
    ''' the two totals; both boxes go through Val, so "12abc" becomes 12 and an empty box becomes 0.
    ''' </summary>
    Sub db_show()
        Try
            ' Commits a cell still in edit mode before rebinding; if that commit throws, the
            ' method returns and the grid keeps its current data.
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        DataGridView1.DataSource = Nothing
        Dim datatb As New DataTable
        ' shartsalmalideh is pasted directly in front of code_a=, so it must be empty or a
        ' complete condition ending in a joiner such as "and". mab_kol is computed per row as
        ' MabArzesh+mab_k and is never written back; rows come ordered by r, the key sabt2 uses to
        ' find the row to update.
        datatb = objDbfunctions.FunQry("SELECT * ,MabArzesh+mab_k as mab_kol   FROM  SoratjalaseTahvil (nolock) where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b'   order by r ", ClsFunction.DataType.DataTable)

        ' With auto-generation off, the designer's columns are kept and bound by position, so the
        ' grid must already have at least 67 columns (indices 0 to 66); sabt2 reads cells by these
        ' same indices, so any change to this mapping must be mirrored there.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = datatb

        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_gKh"
        DataGridView1.Columns(2).DataPropertyName = "rKh"
        DataGridView1.Columns(3).DataPropertyName = "code_k"
        DataGridView1.Columns(4).DataPropertyName = "name2"
        DataGridView1.Columns(5).DataPropertyName = "code_m_m"
        DataGridView1.Columns(6).DataPropertyName = "name_h_m"
        DataGridView1.Columns(7).DataPropertyName = "code_m_t"
        DataGridView1.Columns(8).DataPropertyName = "name_h_t"

        DataGridView1.Columns(9).DataPropertyName = "vahad"
        ' Column 10 (tadad) shows TadadAshar decimals and column 11 (mab_v) TadadMablagVahed
        ' decimals: with TadadAshar = 2 the format is "N2", and 1234.5 displays as 1,234.50 in a
        ' culture using comma grouping.
        DataGridView1.Columns(10).DefaultCellStyle.Format = "N" & TadadAshar
        DataGridView1.Columns(11).DefaultCellStyle.Format = "N" & TadadMablagVahed

        DataGridView1.Columns(10).DataPropertyName = "tadad"
        DataGridView1.Columns(11).DataPropertyName = "mab_v"
        DataGridView1.Columns(12).DataPropertyName = "mab_k"

        DataGridView1.Columns(13).DataPropertyName = "DarsadArzesh"
        DataGridView1.Columns(14).DataPropertyName = "MabArzesh"
        DataGridView1.Columns(15).DataPropertyName = "mab_kol"

        DataGridView1.Columns(16).DataPropertyName = "code_h1"
        DataGridView1.Columns(17).DataPropertyName = "code_h2"
        DataGridView1.Columns(18).DataPropertyName = "code_h3"
        DataGridView1.Columns(19).DataPropertyName = "code_h4"

        DataGridView1.Columns(20).DataPropertyName = "code_g_k"
        DataGridView1.Columns(21).DataPropertyName = "code_m_k"

        ' Columns 22 to 25 bind code_m_m and code_m_t again, which columns 5 and 7 already show;
        ' sabt2 reads the four codes from indices 22 to 25.
        DataGridView1.Columns(22).DataPropertyName = "code_k_m"
        DataGridView1.Columns(23).DataPropertyName = "code_m_m"
        DataGridView1.Columns(24).DataPropertyName = "code_k_t"
        DataGridView1.Columns(25).DataPropertyName = "code_m_t"

        DataGridView1.Columns(26).DataPropertyName = "salmaliKh"
        DataGridView1.Columns(27).DataPropertyName = "g1"
        DataGridView1.Columns(28).DataPropertyName = "k1"
        DataGridView1.Columns(29).DataPropertyName = "m1"
        DataGridView1.Columns(30).DataPropertyName = "t11"
        DataGridView1.Columns(31).DataPropertyName = "t21"
        DataGridView1.Columns(32).DataPropertyName = "v11"
        DataGridView1.Columns(33).DataPropertyName = "v21"

        DataGridView1.Columns(34).DataPropertyName = "m11"
        DataGridView1.Columns(35).DataPropertyName = "m21"
        DataGridView1.Columns(36).DataPropertyName = "m31"


        DataGridView1.Columns(37).DataPropertyName = "g2"
        DataGridView1.Columns(38).DataPropertyName = "k2"
        DataGridView1.Columns(39).DataPropertyName = "m2"
        DataGridView1.Columns(40).DataPropertyName = "t12"
        DataGridView1.Columns(41).DataPropertyName = "t22"
        DataGridView1.Columns(42).DataPropertyName = "v12"
        DataGridView1.Columns(43).DataPropertyName = "v22"

        DataGridView1.Columns(44).DataPropertyName = "m12"
        DataGridView1.Columns(45).DataPropertyName = "m22"
        DataGridView1.Columns(46).DataPropertyName = "m32"

        DataGridView1.Columns(47).DataPropertyName = "g3"
        DataGridView1.Columns(48).DataPropertyName = "k3"
        DataGridView1.Columns(49).DataPropertyName = "m3"
        DataGridView1.Columns(50).DataPropertyName = "t13"
        DataGridView1.Columns(51).DataPropertyName = "t23"
        DataGridView1.Columns(52).DataPropertyName = "v13"
        DataGridView1.Columns(53).DataPropertyName = "v23"

        DataGridView1.Columns(54).DataPropertyName = "m13"
        DataGridView1.Columns(55).DataPropertyName = "m23"
        DataGridView1.Columns(56).DataPropertyName = "m33"

        DataGridView1.Columns(57).DataPropertyName = "g4"
        DataGridView1.Columns(58).DataPropertyName = "k4"
        DataGridView1.Columns(59).DataPropertyName = "m4"
        DataGridView1.Columns(60).DataPropertyName = "t14"
        DataGridView1.Columns(61).DataPropertyName = "t24"
        DataGridView1.Columns(62).DataPropertyName = "v14"
        DataGridView1.Columns(63).DataPropertyName = "v24"

        DataGridView1.Columns(64).DataPropertyName = "m14"
        DataGridView1.Columns(65).DataPropertyName = "m24"
        DataGridView1.Columns(66).DataPropertyName = "m34"

        ' Clears the first cell's default selection, so no row looks picked after a reload.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If
        Try
            ' Sum of tadad over the same filter, rounded to 2 decimals, e.g. 3.456 becomes 3.46;
            ' if the query or its conversion throws, the box is left empty.
            TextBox5.Text = System.Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  SoratjalaseTahvil where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and  noe='b' and code_g='" & Val(TextBox1.Text) & "' ", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            TextBox5.Text = ""
        End Try


        Try
            ' Total of MabArzesh+mab_k, rounded to a whole number with Math.Round's default
            ' banker's rounding (2.5 gives 2, 3.5 gives 4). sabt1 saves this text as sum_k, so
            ' db_show must run after the grid changes for sum_k to match the rows.
            TextBox4.Text = System.Math.Round(objDbfunctions.FunQry("SELECT sum(MabArzesh+mab_k) FROM  SoratjalaseTahvil where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and  noe='b' and code_g='" & Val(TextBox1.Text) & "' ", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            TextBox4.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Writes the current record's header fields to SoratjalaseTahvil1. It only updates, so a row
    ''' with this code_g, code_a and noe='b' must already exist, or nothing changes.
    ''' </summary>
    Private Sub sabt1()
        ' Nothing is written unless TextBox1 still equals TextBox22, the record this form holds.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub

        If TextBox1.Text <> "" Then
            Dim Comm As New SqlCommand
            Comm.Connection = Form_voroda.con
            ' code_g is passed as a parameter, but code_a is spliced in through Val(TextBox7), so
            ' TextBox7 must still hold the code_a that db_show used.
            Comm.CommandText = " update SoratjalaseTahvil1 set g1=@g1, k1=@k1, m1=@m1, t11=@t11, t21=@t21, v11=@v11, v21=@v21, m11=@m11, m21=@m21, m31=@m31,g2=@g2, k2=@k2, m2=@m2, t12=@t12, t22=@t22, v12=@v12, v22=@v22, m12=@m12, m22=@m22, m32=@m32,code_dy=@code_dy,date=@date,sum_k=@sum_k,sharh=@sharh,noe=@noe, DAf=@DAf, MAf=@MAf, DKa=@DKa, MKa=@MKa, DAz=@DAz, MAz=@MAz where code_g=@code_g and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "    and noe='b'"


            Comm.CommandType = CommandType.Text
            ' g1 through m32 come from form members of those names, not from the grid, so they
            ' must be set before this call.
            Comm.Parameters.AddWithValue("@g1", g1)
            Comm.Parameters.AddWithValue("@k1", k1)
            Comm.Parameters.AddWithValue("@m1", m1)
            Comm.Parameters.AddWithValue("@t11", t11)
            Comm.Parameters.AddWithValue("@t21", t21)
            Comm.Parameters.AddWithValue("@v11", v11)
            Comm.Parameters.AddWithValue("@v21", v21)
            Comm.Parameters.AddWithValue("@m11", m11)
            Comm.Parameters.AddWithValue("@m21", m21)
            Comm.Parameters.AddWithValue("@m31", m31)


            Comm.Parameters.AddWithValue("@g2", g2)
            Comm.Parameters.AddWithValue("@k2", k2)
            Comm.Parameters.AddWithValue("@m2", m2)
            Comm.Parameters.AddWithValue("@t12", t12)
            Comm.Parameters.AddWithValue("@t22", t22)
            Comm.Parameters.AddWithValue("@v12", v12)
            Comm.Parameters.AddWithValue("@v22", v22)
            Comm.Parameters.AddWithValue("@m12", m12)
            Comm.Parameters.AddWithValue("@m22", m22)
            Comm.Parameters.AddWithValue("@m32", m32)

            Comm.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            ' Commas in the displayed total are stripped before Val, because Val stops at the
            ' first comma: "12,345" would give 12, while "12345" gives 12345.
            Comm.Parameters.AddWithValue("@sum_k", Val(Replace(TextBox4.Text, ",", "")))
            Comm.Parameters.AddWithValue("@sharh", Trim(TextBox15.Text))
            Comm.Parameters.AddWithValue("@noe", "b")
            ' t1 to t4 are read the same way; DAz and MAz are always written as 0.
            Comm.Parameters.AddWithValue("@DAf", Val(Replace(t1.Text, ",", "")))
            Comm.Parameters.AddWithValue("@MAf", Val(Replace(t2.Text, ",", "")))
            Comm.Parameters.AddWithValue("@DKa", Val(Replace(t3.Text, ",", "")))
            Comm.Parameters.AddWithValue("@MKa", Val(Replace(t4.Text, ",", "")))
            Comm.Parameters.AddWithValue("@DAz", 0)
            Comm.Parameters.AddWithValue("@MAz", 0)
            Comm.Parameters.AddWithValue("@code_dy", Classfrm.code_dy)
            Comm.Parameters.AddWithValue("@code_g", TextBox1.Text)
            ' Runs on the shared connection without opening or closing it; a closed connection
            ' makes ExecuteNonQuery throw, and nothing here catches that.
            Comm.ExecuteNonQuery()

        End If

    End Sub


    ''' <summary>
    ''' Writes DataGridView1's current row to SoratjalaseTahvil2, matched on code_g, code_a, noe='b'
    ''' and the row number r taken from cell 0. Only the listed fields are saved, so bound columns
    ''' such as mab_k and mab_kol are not stored. It uses the same TextBox1/TextBox22 guard as
    ''' sabt1.
    ''' </summary>
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub

        ' Proceeds only when at least one column is displayed.
        If DataGridView1.DisplayedColumnCount(True) > 0 Then
            Dim Comm As New SqlCommand
            Comm.Connection = Form_voroda.con
            Comm.CommandText = " update SoratjalaseTahvil2 set code_k=@code_k, code_g_k=@code_g_k  , code_m_k=@code_m_k  , tadad=@tadad  , mab_v=@mab_v    , noe=@noe  , g1=@g1  , k1=@k1  , m1=@m1  , t11=@t11  , t21=@t21  , v11=@v11  , v21=@v21   , g2=@g2  , k2=@k2  , m2=@m2  , t12=@t12  , t22=@t22  , v12=@v12  , v22=@v22  , code_h1=@code_h1  , code_v1=@code_v1  , code_h2=@code_h2  ,   code_v2=@code_v2      , m11=@m11  , m21=@m21  , m31=@m31  , m12=@m12  , m22=@m22  , m32=@m32   , g3=@g3  , k3=@k3  , m3=@m3  , t13=@t13  , t23=@t23  , v13=@v13  , v23=@v23  , g4=@g4  , k4=@k4  , m4=@m4  , t14=@t14  , t24=@t24  , v14=@v14  , v24=@v24  , code_h3=@code_h3  , code_h4=@code_h4  , m13=@m13  , m23=@m23  , m33=@m33  , m14=@m14  , m24=@m24  , m34=@m34  , code_k_m=@code_k_m  , code_m_m=@code_m_m  ,   code_k_t=@code_k_t  , code_m_t=@code_m_t  , DarsadArzesh=@DarsadArzesh  , MabArzesh=@MabArzesh   where code_g=@code_g and  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & "  and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "' and noe='b'"


            Comm.CommandType = CommandType.Text


            ' Each cell value goes through ToString: a DBNull cell becomes "" and Val then gives
            ' 0, while Trim keeps text codes as strings. Indices follow the bindings in db_show,
            ' e.g. cell 10 is tadad and cell 11 is mab_v.
            Comm.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
            Comm.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
            Comm.Parameters.AddWithValue("@mab_v", Val(DataGridView1.CurrentRow.Cells(11).Value.ToString))
            Comm.Parameters.AddWithValue("@code_g_k", Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString))
            Comm.Parameters.AddWithValue("@code_m_k", Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString))
            ' noe is forced to 'b', the value every query here filters on, so the row stays in the
            ' loaded set.
            Comm.Parameters.AddWithValue("@noe", "b")
            Comm.Parameters.AddWithValue("@g1", Val(DataGridView1.CurrentRow.Cells(27).Value.ToString))
            Comm.Parameters.AddWithValue("@k1", Val(DataGridView1.CurrentRow.Cells(28).Value.ToString))
            Comm.Parameters.AddWithValue("@m1", Val(DataGridView1.CurrentRow.Cells(29).Value.ToString))
            Comm.Parameters.AddWithValue("@t11", Val(DataGridView1.CurrentRow.Cells(30).Value.ToString))
            Comm.Parameters.AddWithValue("@t21", Val(DataGridView1.CurrentRow.Cells(31).Value.ToString))
            Comm.Parameters.AddWithValue("@v11", Val(DataGridView1.CurrentRow.Cells(32).Value.ToString))
            Comm.Parameters.AddWithValue("@v21", Val(DataGridView1.CurrentRow.Cells(33).Value.ToString))
            Comm.Parameters.AddWithValue("@g2", Val(DataGridView1.CurrentRow.Cells(37).Value.ToString))
            Comm.Parameters.AddWithValue("@k2", Val(DataGridView1.CurrentRow.Cells(38).Value.ToString))
            Comm.Parameters.AddWithValue("@m2", Val(DataGridView1.CurrentRow.Cells(39).Value.ToString))
            Comm.Parameters.AddWithValue("@t12", Val(DataGridView1.CurrentRow.Cells(40).Value.ToString))
            Comm.Parameters.AddWithValue("@t22", Val(DataGridView1.CurrentRow.Cells(41).Value.ToString))
            Comm.Parameters.AddWithValue("@v12", Val(DataGridView1.CurrentRow.Cells(42).Value.ToString))
            Comm.Parameters.AddWithValue("@v22", Val(DataGridView1.CurrentRow.Cells(43).Value.ToString))
            Comm.Parameters.AddWithValue("@code_h1", Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString))
            ' code_v1 and code_v2 have no grid column and are reset to 0 on every save.
            Comm.Parameters.AddWithValue("@code_v1", 0)
            Comm.Parameters.AddWithValue("@code_h2", Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString))
            Comm.Parameters.AddWithValue("@code_v2", 0)

            Comm.Parameters.AddWithValue("@m11", Val(DataGridView1.CurrentRow.Cells(34).Value.ToString))
            Comm.Parameters.AddWithValue("@m21", Val(DataGridView1.CurrentRow.Cells(35).Value.ToString))
            Comm.Parameters.AddWithValue("@m31", Val(DataGridView1.CurrentRow.Cells(36).Value.ToString))

            Comm.Parameters.AddWithValue("@m12", Val(DataGridView1.CurrentRow.Cells(44).Value.ToString))
            Comm.Parameters.AddWithValue("@m22", Val(DataGridView1.CurrentRow.Cells(45).Value.ToString))
            Comm.Parameters.AddWithValue("@m32", Val(DataGridView1.CurrentRow.Cells(46).Value.ToString))

            Comm.Parameters.AddWithValue("@g3", Val(DataGridView1.CurrentRow.Cells(47).Value.ToString))
            Comm.Parameters.AddWithValue("@k3", Val(DataGridView1.CurrentRow.Cells(48).Value.ToString))
            Comm.Parameters.AddWithValue("@m3", Val(DataGridView1.CurrentRow.Cells(49).Value.ToString))
            Comm.Parameters.AddWithValue("@t13", Val(DataGridView1.CurrentRow.Cells(50).Value.ToString))
            Comm.Parameters.AddWithValue("@t23", Val(DataGridView1.CurrentRow.Cells(51).Value.ToString))
            Comm.Parameters.AddWithValue("@v13", Val(DataGridView1.CurrentRow.Cells(52).Value.ToString))
            Comm.Parameters.AddWithValue("@v23", Val(DataGridView1.CurrentRow.Cells(53).Value.ToString))

            Comm.Parameters.AddWithValue("@g4", Val(DataGridView1.CurrentRow.Cells(57).Value.ToString))
            Comm.Parameters.AddWithValue("@k4", Val(DataGridView1.CurrentRow.Cells(58).Value.ToString))
            Comm.Parameters.AddWithValue("@m4", Val(DataGridView1.CurrentRow.Cells(59).Value.ToString))
            Comm.Parameters.AddWithValue("@t14", Val(DataGridView1.CurrentRow.Cells(60).Value.ToString))
            Comm.Parameters.AddWithValue("@t24", Val(DataGridView1.CurrentRow.Cells(61).Value.ToString))
            Comm.Parameters.AddWithValue("@v14", Val(DataGridView1.CurrentRow.Cells(62).Value.ToString))
            Comm.Parameters.AddWithValue("@v24", Val(DataGridView1.CurrentRow.Cells(63).Value.ToString))
            Comm.Parameters.AddWithValue("@code_h3", Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString))
            Comm.Parameters.AddWithValue("@code_h4", Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString))
            Comm.Parameters.AddWithValue("@m13", Val(DataGridView1.CurrentRow.Cells(54).Value.ToString))
            Comm.Parameters.AddWithValue("@m23", Val(DataGridView1.CurrentRow.Cells(55).Value.ToString))
            Comm.Parameters.AddWithValue("@m33", Val(DataGridView1.CurrentRow.Cells(56).Value.ToString))
            Comm.Parameters.AddWithValue("@m14", Val(DataGridView1.CurrentRow.Cells(64).Value.ToString))
            Comm.Parameters.AddWithValue("@m24", Val(DataGridView1.CurrentRow.Cells(65).Value.ToString))
            ' Cell 66 is the last bound column; if reading it throws, m34 is saved as 0 and the
            ' update still runs.
            Try
                Comm.Parameters.AddWithValue("@m34", Val(DataGridView1.CurrentRow.Cells(66).Value.ToString))
            Catch ex As Exception
                Comm.Parameters.AddWithValue("@m34", 0)
            End Try

            Comm.Parameters.AddWithValue("@code_k_m", Val(DataGridView1.CurrentRow.Cells(22).Value.ToString))
            Comm.Parameters.AddWithValue("@code_m_m", Val(DataGridView1.CurrentRow.Cells(23).Value.ToString))
            Comm.Parameters.AddWithValue("@code_k_t", Val(DataGridView1.CurrentRow.Cells(24).Value.ToString))
            Comm.Parameters.AddWithValue("@code_m_t", Val(DataGridView1.CurrentRow.Cells(25).Value.ToString))

            ' The percentage is rounded to 2 decimals before saving, e.g. 12.3456 becomes 12.35,
            ' while MabArzesh is stored as read.
            Comm.Parameters.AddWithValue("@DarsadArzesh", System.Math.Round(Val(DataGridView1.CurrentRow.Cells(13).Value.ToString), 2))
            Comm.Parameters.AddWithValue("@MabArzesh", Val(DataGridView1.CurrentRow.Cells(14).Value.ToString))
            Comm.Parameters.AddWithValue("@code_g", TextBox1.Text)


            Comm.ExecuteNonQuery()


        End If

    End Sub


    Private Sub Form_Gabz_Anbar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is allowed when the user has no gabz_amval right (the form closes itself), when
        ' TextBox10 has text, when there is no record number, or when the grid has no rows.
        ' Otherwise a message naming the record number appears and the close is cancelled.
        If Not dastresi_gabz_amval Or Trim(TextBox10.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Cancelling keeps the form open with the record and grid unchanged.
            e.Cancel = True
            Exit Sub
        End If
        ' Reached only when closing is allowed. Val("-1") is -1, so a db_show after this point
        ' filters on code_g=-1. TextBox1 also no longer matches TextBox22 unless that box holds -1
        ' too, and this stops sabt1 and sabt2.
        TextBox1.Text = "-1"
        Try
            ' Points the shared connection at the DatabaseNameAnbar database for later users of
            ' Form_voroda.con. ChangeDatabase throws if the connection isn't open; any such error
            ' is ignored, so the close still goes ahead.
            mivirel.Form_voroda.con.ChangeDatabase(fensaro.set_data.DatabaseNameAnbar)
        Catch ex As Exception
        End Try

    End Sub
End Class
