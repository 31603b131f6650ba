' Configures the main payroll form for one of two modes chosen by NoeMali, where the value 3
' selects the second mode. In the first mode it shows the unit name and resets the shared code_*
' values and bank codes. It also hides the TDeh and LDeh controls and the first grid columns on
' many child forms. In mode 3 it deletes personnel and ruling rows not matched by a registered
' dehyari record, then hides menus and tabs for users whose code_karbar is neither 100 nor 110.
Imports System.Data.OleDb
Imports Calriro
Imports Microsoft.JScript
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Frm_Main_payroll
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The outcome depends only on NoeMali and code_karbar as they stand at call time; the method
    ''' sets values and visibility on existing controls and creates nothing.
    ''' </summary>
    Public Sub SetNoeNarmafzar()
        If NoeMali <> 3 Then
            'حفظ نام واحد سازمانی از دیتابیس مربوط به سال مالی در فرم اصلی
            Me.ToolStripTextBox4.Text = name_shercat
            ' All five selector codes are cleared to zero so no earlier selection held in them
            ' carries into this mode.
            code_a = 0
            code_b = 0
            code_da = 0
            code_dy = 0
            code_sh = 0
            ' Bank codes are fixed per mode: 11 and 2 in this branch, 12 and 0 in the other.
            code_k_bank = 11
            code_m_bank = 2
            مشخصاتشهرداریToolStripMenuItem.Text = "مشخصات شهرداری"
            sazeman.Visible = True
            حکمماموریتToolStripMenuItem.Visible = True
            ' The TDeh and LDeh pair is hidden on each child form listed below, so any form added
            ' to this list must expose both members.
            A_Frm_Etelaate_Maliat.TDeh.Visible = False
            A_Frm_Etelaate_Maliat.LDeh.Visible = False
            A_Frm_Etelaate_Bime.TDeh.Visible = False
            A_Frm_Etelaate_Bime.LDeh.Visible = False
            C_Frm_Etlate_persnel12.TDeh.Visible = False
            C_Frm_Etlate_persnel12.LDeh.Visible = False
            G_Frm_M_ListBimeBazneshashtegi.TDeh.Visible = False
            G_Frm_M_ListBimeBazneshashtegi.LDeh.Visible = False
            G_Frm_M_ListBankMelli1Asli.TDeh.Visible = False
            G_Frm_M_ListBankMelli1Asli.LDeh.Visible = False
            G_Frm_M_ListBankMelliPasAndaz.TDeh.Visible = False
            G_Frm_M_ListBankMelliPasAndaz.LDeh.Visible = False
            G_Frm_M_ListMaliyat.TDeh.Visible = False
            G_Frm_M_ListMaliyat.LDeh.Visible = False
            G_Frm_M_ListBime2.TDeh.Visible = False
            G_Frm_M_ListBime2.LDeh.Visible = False
            M_Frm_As_Asnad_Riz.TDeh.Visible = False
            M_Frm_As_Asnad_Riz.LDeh.Visible = False
            M_Frm_As_Pardakht_Hogog1A.TDeh.Visible = False
            M_Frm_As_Pardakht_Hogog1A.LDeh.Visible = False
            M_Frm_As_Pardakht_Hogog1.TDeh.Visible = False
            M_Frm_As_Pardakht_Hogog1.LDeh.Visible = False
            F_Frm_Ev_Ahkam.TDeh.Visible = False
            F_Frm_Ev_Ahkam.LDeh.Visible = False
            F_Frm_Ev_AhkamMaMoriyat.TDeh.Visible = False
            F_Frm_Ev_AhkamMaMoriyat.LDeh.Visible = False

            F_Frm_Ev_Etelaate_Eide.TDeh.Visible = False
            F_Frm_Ev_Etelaate_Eide.LDeh.Visible = False

            F_Frm_Ev_Hokm_Kosor.TDeh.Visible = False
            F_Frm_Ev_Hokm_Kosor.LDeh.Visible = False


            G_Frm_M_gozaresh_Hogog01a.TDeh.Visible = False
            G_Frm_M_gozaresh_Hogog01a.LDeh.Visible = False
            Form_P_Pardakhte_Maliat.TDeh.Visible = False
            Form_P_Pardakhte_Maliat.LDeh.Visible = False
            F_Frm_Ev_Etelaate_Mahane2.TDeh.Visible = False
            F_Frm_Ev_Etelaate_Mahane2.LDeh.Visible = False
            ' Hides the first grid column on three forms; two use a grid reached through
            ' RootTable, while F_Frm_Ev_Hokm_Kosor indexes Columns directly.
            C_Frm_Etlate_persnel12.DataGridView1.RootTable.Columns(0).Visible = False
            F_Frm_Ev_Ahkam.DataGridView1.RootTable.Columns(0).Visible = False

            F_Frm_Ev_Hokm_Kosor.DataGridView1.Columns(0).Visible = False

        Else
            code_k_bank = 12
            'با اجرای کد زیر امکان سوه استفاده از وارد کردن اطلات در مراحل کاری قبلی را غبر فعال میکنیم
            objDbfunctions.FunQry(" delete FROM            p_Ev_Ahkam_Moshakhasat   where code_dy not in (select code_dy from dehyari  where sabt=1 and p_Ev_Ahkam_Moshakhasat.code_a=code_a and p_Ev_Ahkam_Moshakhasat.code_b=code_b and p_Ev_Ahkam_Moshakhasat.code_sh=code_sh and p_Ev_Ahkam_Moshakhasat.code_da=code_da and p_Ev_Ahkam_Moshakhasat.code_dy=code_dy) delete FROM            p_etlate_persnel   where code_dy not in (select code_dy from dehyari  where sabt=1 and p_etlate_persnel.code_a=code_a and p_etlate_persnel.code_b=code_b and p_etlate_persnel.code_sh=code_sh and p_etlate_persnel.code_da=code_da and p_etlate_persnel.code_dy=code_dy) ", ClsFunction.DataType.DataTable)
            code_m_bank = 0
            مشخصاتشهرداریToolStripMenuItem.Visible = True
            sazeman.Visible = False
            حکمماموریتToolStripMenuItem.Visible = False
            ' Only code_karbar values 100 and 110 keep these tabs and menu items. Because the test
            ' uses And rather than AndAlso, both comparisons are always evaluated.
            If code_karbar <> 100 And code_karbar <> 110 Then
                A_Frm_Etelaate_Bime.TabItem2.Visible = False
                A_Frm_Etelaate_Bime.TabItem4.Visible = False
                A_Frm_Etelaate_Maliat.TabItem2.Visible = False
                A_Frm_Etelaate_Maliat.TabItem3.Visible = False
                A_Frm_Etelaate_Maliat.TabItem5.Visible = False
                تقویمکاریToolStripMenuItem.Visible = False
                سازمانهایمرتبطToolStripMenuItem1.Visible = False
                انواعاستخدامToolStripMenuItem1.Visible = False
                ToolStripSeparator33.Visible = False
                مدرکتحصیلیToolStripMenuItem.Visible = False
                رشتههایتحصیلیToolStripMenuItem.Visible = False
                ToolStripSeparator6.Visible = False
                A_hogog.Visible = False
                وروداطلاعاتماهانهToolStripMenuItem.Visible = False
                انواعحکمToolStripMenuItem.Visible = False
                سندپرداختعلیالحسابToolStripMenuItem.Visible = False
            End If
        End If
        ' This check sits outside the mode test, so this menu item is hidden for every user other
        ' than 100 and 110 even when NoeMali is not 3.
        If code_karbar <> 100 And code_karbar <> 110 Then
            وروداطلاعاتماهانهToolStripMenuItem.Visible = False
        End If
    End Sub
End Class
