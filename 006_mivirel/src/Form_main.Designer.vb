<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tarif As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents moshakhasat_shercat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sal_mali As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents anbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vahad_kala As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tarif_kala As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tarif_sarfasl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents emkanat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tarif_karbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tagiir_ramze_karbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents entakhab_backgrand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حذفعکسپسزمینهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mashen_hasab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ریستشبکهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تهیهنسخهشتیبانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بازیابینسخهپشتیبانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents exit1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents راهنماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents dlgFileOpenBackground As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents خروجازانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents موجودیاولیهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حوالهانبارمقداریToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حوالهانبارریالیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents موجودیاولدورهمقداریToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents موجودیاولدورهریالیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کاردکسکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشانبارداریToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents انتقالبینانبارهاToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشاموالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اموالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents قبضاموالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حوالهاموالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فروشاموالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دفترانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents موجودیاولدورهاموالواحدهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents مقادیرپیشفرضToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents نقلوانتقالاموالبینواحدهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents مرورانبارواموالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents درخواستخریدToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents درخواستخریدToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents درخواستکارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents درخواستکالاازانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents درخواستکالاازانبارToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents لیستانبارکردانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents لیستاموالگردانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشدرخواستToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تفییروتحولاموالToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents صToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
