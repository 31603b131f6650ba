' Empties the accounting database from a menu command and then resets the form's state. The
' handler sends one DELETE per table through the shared objDbfunctions.FunQry helper. It then
' blanks the text boxes and status labels on the form. Finally it sets the form-level code_a,
' code_b, code_da and code_sh values to "0" and sets code_dy from NoeVorod, so later code that
' reads these fields starts from a fresh selection.
Imports Janus.Windows.GridEX.EditControls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports TextboxX_chekadAll
Imports CheckBx

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' None of the statements has a WHERE clause, so each one removes every row of its table while
    ''' the table itself stays in place. Every delete is its own FunQry call, and this method opens
    ''' no transaction around them, so the tables are cleared one at a time in the order listed.
    ''' </summary>
    Private Sub بازسازیپایگاهدادهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'حذف کلیه اطلاعات جداول
        objDbfunctions.FunQry(" delete from sal_mali ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from kol_hasab ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from goroh_hasab ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from markaz_hazene ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from moein_hasab ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from pish_farz ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from sharh ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from tafsili_hasab ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from boje ", ClsFunction.DataType.DataTable)

        ' These deletes are issued after the statements above, so the order of the lines is the
        ' order in which the tables are emptied.
        objDbfunctions.FunQry(" delete from sanad1 ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from sanad2 ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from dasta_chek ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from moror_dasta_chek ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from ertabat_markaz_hazeine ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from g_karbaran ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from moshakhasat_chek ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from ertabat_groh_vabaste ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from tafsili_hasab2 ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from groh_vabaste ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from zirgroh_vabaste ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from budje_date ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from amzakonadegan ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from budje_pishnahadi_daramad ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from budje_pishnahadi_hazinejari ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_amaliatproge ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_manabetamin ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from Budget_Omrani_Amaliat ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from Budget_Omrani_Vahed ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from dehyari ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from samat  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from astan ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from bakhsh ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from sharh  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from shahrastan  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete from dahastan  ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from zamayem ", ClsFunction.DataType.DataTable)

        ' The form's displayed values are cleared only after all the deletes have been issued, so
        ' the form no longer shows values left from before the wipe.
        Me.TextBox5.Text = ""
        ToolStripTextBox4.Text = ""
        ToolStripStatusLabel4.Text = ""
        ToolStripTextBox5.Text = ""
        ToolStripStatusLabel5.Text = ""
        ToolStripStatusLabel5.Text = ""
        ' These fields are set to "0" so code that reads them next does not reuse a value from
        ' before the wipe.
        code_a = "0"

        code_b = "0"
        code_da = "0"
        ' code_dy is the only value set by a condition. If NoeVorod equals 1 it becomes "1", and
        ' any other value gives "0"; for example, NoeVorod = 2 leaves code_dy at "0".
        If NoeVorod = 1 Then
            code_dy = "1"
        Else
            code_dy = "0"
        End If
        code_sh = "0"

        ' This confirmation is shown every time the method runs, because it checks no result from
        ' the FunQry calls before showing it.
        MessageBox.Show("ok")
    End Sub


End Class
