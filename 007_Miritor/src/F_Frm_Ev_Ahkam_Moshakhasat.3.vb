' Sets which input controls and toolbar buttons of this form are usable, based on whether the
' record named by t5.Tag is finalized in the database. set_sabt reads the sabt and flag columns
' for that record, filtered by the five set_data codes. A finalized record is locked, and only
' ToolStripButton8 stays available. That button is withdrawn again when a record for the same
' t1.Text has a higher olaviat. Otherwise the fields are unlocked, with exceptions driven by
' set_narmafzar.NoeMali, set_data.code_a, set_data.code_karbar and the date_estakhdam field.
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three controls start disabled so they are locked if none of the branches below
    ''' re-enables them, for example when the NoeMali/code_a/code_karbar exception applies.
    ''' </summary>
    Private Sub set_sabt()
        cc2.Enabled = False
        tt15.Enabled = False
        ChEstekhdamDaem.Enabled = False

        Dim dt As New DataTable
        ' The record key is t5.Tag, trimmed and with single quotes doubled so it can sit inside
        ' the N'...' literal. The set_data codes are concatenated into the query as they are.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm =N'" + Replace(Trim(t5.Tag), "'", "''") + "'    and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Either sabt or flag being True marks the record as finalized. The first column read
            ' is sabt and the second is flag.
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then
                tt1.Enabled = False
                t5.Enabled = False
                tt2.Enabled = False
                tsals.Enabled = False
                tmahs.Enabled = False
                trozs.Enabled = False
                ChEstekhdamDaem.Enabled = False
                c1.Enabled = False
                cc1.Enabled = False
                cc2.Enabled = False
                tt15.Enabled = False
                CheckBox1.Enabled = False
                CheckBox2.Enabled = False
                t8.Enabled = False
                t11.Enabled = False
                tt3.Enabled = False
                t15.Enabled = False
                tt4.Enabled = False
                tdeh.Enabled = False
                Troz.Enabled = False
                tt10.Enabled = False
                c2.Enabled = False
                c3.Enabled = False

                tt5.Enabled = False
                t10.Enabled = False
                tsals.Enabled = False
                tmahs.Enabled = False
                ChEstekhdamDaem.Enabled = False
                trozs.Enabled = False

                tt6.Enabled = False
                tt7.Enabled = False
                tt8.Enabled = False
                t22.Enabled = False
                ToolStripButton4.Enabled = False
                ToolStripButton5.Enabled = False
                ToolStripButton8.Enabled = True

                ' This finds records for the same t1.Text, other than this one, whose olaviat is
                ' greater than this record's olaviat. If the inner select finds no row, the
                ' comparison is against NULL and matches nothing, so ToolStripButton8 stays
                ' enabled.
                dt = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat where  code_p='" + Replace(Trim(t1.Text), "'", "''") + "' and sh_hokm<>N'" + Replace(Trim(t5.Tag), "'", "''") + "'       and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and olaviat > (select olaviat FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm =N'" + Replace(Trim(t5.Tag), "'", "''") + "'    and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  )  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ToolStripButton8.Enabled = False
                End If


            Else
                ' No rows here means the record exists but is not finalized, so editing is opened.
                ' t5 stays disabled on every path, so the record key cannot be changed.
                tt1.Enabled = True
                t5.Enabled = False
                tt2.Enabled = True
                tsals.Enabled = True
                tmahs.Enabled = True

                ChEstekhdamDaem.Enabled = True
                trozs.Enabled = True
                c1.Enabled = True
                cc1.Enabled = True
                cc2.Enabled = True
                tt15.Enabled = True
                ' This holds when NoeMali is 3, code_a is "03" and code_karbar is not 110. Those
                ' users keep cc2, tt15 and ChEstekhdamDaem locked even while the rest of the form
                ' is editable.
                If set_narmafzar.NoeMali = 3 And set_data.code_a = "03" And set_data.code_karbar <> 110 Then
                    cc2.Enabled = False
                    tt15.Enabled = False
                    ChEstekhdamDaem.Enabled = False
                End If
                CheckBox1.Enabled = True
                CheckBox2.Enabled = True
                t8.Enabled = True
                If set_narmafzar.NoeMali <> 0 Then
                    t15.Enabled = True
                Else
                    t15.Enabled = False

                End If
                tt3.Enabled = True
                t11.Enabled = True
                c2.Enabled = True
                c3.Enabled = True
                ' When date_estakhdam is False, tt4, tdeh, Troz and tt10 stay locked on an
                ' existing record. tt5 is still unlocked when NoeMali is 3.
                If date_estakhdam = True Then
                    tt5.Enabled = True
                    tt4.Enabled = True
                    tdeh.Enabled = True
                    Troz.Enabled = True
                    tt10.Enabled = True
                Else

                    tt5.Enabled = False
                    If set_narmafzar.NoeMali = 3 Then
                        tt5.Enabled = True
                    End If
                    tt4.Enabled = False
                    tdeh.Enabled = False
                    Troz.Enabled = False
                    tt10.Enabled = False
                End If
                t10.Enabled = True
                tt6.Enabled = True
                tt7.Enabled = True
                tt8.Enabled = True
                t22.Enabled = True
                ToolStripButton4.Enabled = True
                ToolStripButton5.Enabled = True
                ' Button 8 is only offered for finalized records, so it is disabled while the
                ' record is editable.
                ToolStripButton8.Enabled = False

            End If
        Else
            ' No matching row means there is no saved record for t5.Tag, so the form is prepared
            ' for new entry. The layout matches the unfinalized case above.
            tt1.Enabled = True
            t5.Enabled = False
            tt2.Enabled = True
            tsals.Enabled = True
            tmahs.Enabled = True

            ChEstekhdamDaem.Enabled = True
            trozs.Enabled = True
            c1.Enabled = True
            cc1.Enabled = True
            cc2.Enabled = True
            tt15.Enabled = True
            If set_narmafzar.NoeMali = 3 And set_data.code_a = "03" And set_data.code_karbar <> 110 Then
                cc2.Enabled = False
                tt15.Enabled = False
                ChEstekhdamDaem.Enabled = False
            End If
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            t8.Enabled = True
            If set_narmafzar.NoeMali <> 0 Then
                t15.Enabled = True
            Else
                t15.Enabled = False

            End If
            tt3.Enabled = True
            t11.Enabled = True

            ' These four are disabled here, but both date_estakhdam branches below enable them
            ' again. On this path they always end enabled.
            tt4.Enabled = False
            tdeh.Enabled = False
            Troz.Enabled = False
            tt10.Enabled = False

            c2.Enabled = True
            c3.Enabled = True
            ' On this path the date_estakhdam flag only controls whether the five date fields are
            ' emptied. It has no effect on whether they can be edited.
            If date_estakhdam = True Then
                tt5.Enabled = True
                tt4.Enabled = True
                tdeh.Enabled = True
                Troz.Enabled = True
                tt10.Enabled = True
                tt4.Clear()
                tt5.Clear()
                tt10.Clear()
                tdeh.Clear()
                Troz.Clear()
            Else

                tt5.Enabled = True
                tt4.Enabled = True
                tdeh.Enabled = True
                Troz.Enabled = True
                tt10.Enabled = True
            End If
            t10.Enabled = True
            tt6.Enabled = True
            tt7.Enabled = True
            tt8.Enabled = True
            t22.Enabled = True
            ToolStripButton4.Enabled = True
            ToolStripButton5.Enabled = True
            ToolStripButton8.Enabled = False
        End If
        ' This runs after every branch, so t15 ends disabled whatever NoeMali selected above.
        t15.Enabled = False

    End Sub

End Class
