' Looks up the record whose code is typed into TextBox1 in the Vorod_mali table and shows it on
' the form. The name column and a decrypted column go to TextBox2 and TextBox3. The remaining
' columns load into the form's flag fields: a1 to a42 plus a group of named fields. If the box is
' empty, or no row is found or read, every one of those fields is reset to False. Every path ends
' the same way: it clears DataGridView2, deselects DataGridView1's current row and unchecks
' CheckBox1. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Frm_tarif_karbar_mali
    Inherits System.Windows.Forms.Form

#Region "DEClear"
#Region "vorud"

#End Region
#End Region

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' Val yields a Double, so a 16-digit entry such as 1234567890123456 exceeds the limit and
        ' is cleared. Clearing raises TextChanged again and takes the empty-text branch. This call
        ' then goes on with the empty text too.
        If Val(TextBox1.Text) > 999999999999999 Then
            TextBox1.Clear()
        End If


        Dim ds As DataSet
        Dim DA As SqlDataAdapter
        ' Any non-empty text is queried, even text that is not a number, because Val returns 0 for
        ' something like "abc".
        If Not TextBox1.Text = "" Then

            DA = New SqlClient.SqlDataAdapter
            ds = New DataSet
            DA.SelectCommand = New SqlClient.SqlCommand
            DA.SelectCommand.Connection = set_data.con_Sys
            DA.SelectCommand.CommandText = "SELECT * FROM Vorod_mali where code=@code "
            ' The code is bound as a parameter from Val, so "12abc" looks up code 12 and leading
            ' digits are all that count.
            DA.SelectCommand.Parameters.AddWithValue("@code", Val(TextBox1.Text))

            DA.SelectCommand.CommandType = CommandType.Text
            ' A failed Fill is reported here. No "vorod" table then exists, and the form is
            ' cleared as for a code with no matching row.
            Try
                DA.Fill(ds, "vorod")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Dim dt1 As DataTable = ds.Tables("vorod")
            ' Only the first returned row is used if several rows share the code.
            If dt1 IsNot Nothing AndAlso dt1.Rows.Count > 0 Then
                ' Columns 1 and 2 are read by position. Column 2 is passed through
                ' Encryptor.DecryptText before it is shown.
                TextBox2.Text = Trim(dt1.Rows(0).Item(1).ToString)

                TextBox3.Text = Encryptor.DecryptText(Trim(dt1.Rows(0).Item(2).ToString), "ENCRYPTION_KEY_PLACEHOLDER")

                ' Flags a1 to a42 map by position to column indexes 3 to 44, so aN takes Item(N +
                ' 2). For example, a10 reads Item(12). Because the query is SELECT *, changing the
                ' table's column order shifts every one of these flags.
                a1 = dt1.Rows(0).Item(3)
                a2 = dt1.Rows(0).Item(4)
                a3 = dt1.Rows(0).Item(5)
                a4 = dt1.Rows(0).Item(6)
                a5 = dt1.Rows(0).Item(7)
                a6 = dt1.Rows(0).Item(8)
                a7 = dt1.Rows(0).Item(9)
                a8 = dt1.Rows(0).Item(10)
                a9 = dt1.Rows(0).Item(11)
                a10 = dt1.Rows(0).Item(12)
                a11 = dt1.Rows(0).Item(13)
                a12 = dt1.Rows(0).Item(14)
                a13 = dt1.Rows(0).Item(15)
                a14 = dt1.Rows(0).Item(16)
                a15 = dt1.Rows(0).Item(17)
                a16 = dt1.Rows(0).Item(18)
                a17 = dt1.Rows(0).Item(19)
                a18 = dt1.Rows(0).Item(20)
                a19 = dt1.Rows(0).Item(21)
                a20 = dt1.Rows(0).Item(22)
                a21 = dt1.Rows(0).Item(23)
                a22 = dt1.Rows(0).Item(24)
                a23 = dt1.Rows(0).Item(25)
                a24 = dt1.Rows(0).Item(26)
                a25 = dt1.Rows(0).Item(27)
                a26 = dt1.Rows(0).Item(28)
                a27 = dt1.Rows(0).Item(29)
                a28 = dt1.Rows(0).Item(30)
                a29 = dt1.Rows(0).Item(31)
                a30 = dt1.Rows(0).Item(32)
                a31 = dt1.Rows(0).Item(33)
                a32 = dt1.Rows(0).Item(34)
                a33 = dt1.Rows(0).Item(35)
                a34 = dt1.Rows(0).Item(36)
                a35 = dt1.Rows(0).Item(37)
                a36 = dt1.Rows(0).Item(38)
                a37 = dt1.Rows(0).Item(39)
                a38 = dt1.Rows(0).Item(40)
                a39 = dt1.Rows(0).Item(41)
                a40 = dt1.Rows(0).Item(42)
                a41 = dt1.Rows(0).Item(43)
                a42 = dt1.Rows(0).Item(44)

                ' These flags are read by column name, so they do not depend on column order,
                ' unlike a1 to a42.
                taraz_hasab_v = dt1.Rows(0).Item("taraz_hasab_v")
                taraz_j = dt1.Rows(0).Item("taraz_j")
                daryaft = dt1.Rows(0).Item("daryaft")
                nage = dt1.Rows(0).Item("nage")
                vosol = dt1.Rows(0).Item("vosol")
                odat = dt1.Rows(0).Item("odat")
                aval_sandog = dt1.Rows(0).Item("aval_sandog")
                aval_bank = dt1.Rows(0).Item("aval_bank")
                aval_bargashti = dt1.Rows(0).Item("aval_bargashti")
                sarrasid = dt1.Rows(0).Item("sarrasid")
                asnad_daryafti = dt1.Rows(0).Item("asnad_daryafti")
                gofl_shabake = dt1.Rows(0).Item("gofl_shabake")
                bank = dt1.Rows(0).Item("bank")
                gozaresh_shora = dt1.Rows(0).Item("gozaresh_shora")
                asnad_batafkik = dt1.Rows(0).Item("asnad_batafkik")
                tavizcode = dt1.Rows(0).Item("tavizcode")
                copycode = dt1.Rows(0).Item("copycode")
                daramad = dt1.Rows(0).Item("daramad")
                morordaramad = dt1.Rows(0).Item("morordaramad")
                RizDaramad = dt1.Rows(0).Item("RizDaramad")
                fish = dt1.Rows(0).Item("fish")
            Else
                ' No matching row, or a failed Fill, leaves the form showing no record. Every flag
                ' is set to False so that nothing from the previously loaded code carries over.
                TextBox2.Text = ""
                TextBox3.Clear()

                a1 = False
                a2 = False
                a3 = False
                a4 = False
                a5 = False
                a6 = False
                a7 = False
                a8 = False
                a9 = False
                a10 = False
                a11 = False
                a12 = False
                a13 = False
                a14 = False
                a15 = False
                a16 = False
                a17 = False
                a18 = False
                a19 = False
                a20 = False
                a21 = False
                a22 = False
                a23 = False
                a24 = False
                a25 = False
                a26 = False
                a27 = False
                a28 = False
                a29 = False
                a30 = False
                a31 = False
                a32 = False
                a33 = False
                a34 = False
                a35 = False
                a36 = False
                a37 = False
                a38 = False
                a39 = False
                a40 = False
                a41 = False
                a42 = False
                taraz_hasab_v = False
                taraz_j = False
                daryaft = False
                nage = False
                vosol = False
                odat = False
                aval_sandog = False
                aval_bank = False
                aval_bargashti = False
                sarrasid = False
                asnad_daryafti = False
                gofl_shabake = False
                bank = False
                gozaresh_shora = False
                asnad_batafkik = False
                tavizcode = False
                copycode = False
                daramad = False
                morordaramad = False
                RizDaramad = False
                fish = False

                ' Grid rows are cleared only when at least one row is displayed, counting
                ' partially visible rows.
                If DataGridView2.DisplayedRowCount(True) > 0 Then
                    DataGridView2.Rows.Clear()
                End If

                Try
                    ' CurrentRow is Nothing when the grid has no current row, and the resulting
                    ' exception is swallowed so the reset continues.
                    DataGridView1.CurrentRow.Selected = False
                Catch ex As Exception
                End Try
            End If
            ' The DataSet reference is dropped once its values have been copied into the controls
            ' and fields.
            ds = Nothing

        Else
            ' An empty box, including the re-entry caused by the clear above, resets the same text
            ' boxes and flags as the no-match branch.
            TextBox2.Text = ""
            TextBox3.Text = ""

            a1 = False
            a2 = False
            a3 = False
            a4 = False
            a5 = False
            a6 = False
            a7 = False
            a8 = False
            a9 = False
            a10 = False
            a11 = False
            a12 = False
            a13 = False
            a14 = False
            a15 = False
            a16 = False
            a17 = False
            a18 = False
            a19 = False
            a20 = False
            a21 = False
            a22 = False
            a23 = False
            a24 = False
            a25 = False
            a26 = False
            a27 = False
            a28 = False
            a29 = False
            a30 = False
            a31 = False
            a32 = False
            a33 = False
            a34 = False
            a35 = False
            a36 = False
            a37 = False
            a38 = False
            a39 = False
            a40 = False
            a41 = False
            a42 = False

            taraz_hasab_v = False
            taraz_j = False
            daryaft = False
            nage = False
            vosol = False
            odat = False
            aval_sandog = False
            aval_bank = False
            aval_bargashti = False
            sarrasid = False
            asnad_daryafti = False
            gofl_shabake = False
            bank = False
            gozaresh_shora = False
            asnad_batafkik = False
            tavizcode = False
            copycode = False
            daramad = False
            morordaramad = False
            fish = False
            RizDaramad = False
        End If

        ' Runs after every branch, so a successful load also starts with an empty DataGridView2.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.Rows.Clear()
        End If

        Try
            ' Same guarded deselect as above, now applied on every path.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        ' CheckBox1 is unchecked after every text change, whether or not a record was found.
        CheckBox1.Checked = False
    End Sub

End Class
