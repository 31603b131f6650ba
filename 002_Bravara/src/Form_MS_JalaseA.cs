using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara
{
    /// <summary>
    /// Council meetings list (H_Table_Jalase of the village), opened from the main window as a tab: the
    /// meetings by date with their title and place; a double-click opens the meeting in its form
    /// (Form_MS_Mosavabe, as the ribbon's new-meeting command does), which holds its agenda, minutes
    /// and resolutions and prints its invitation and minutes.
    /// </summary>
    public partial class Form_MS_JalaseA : Form
    {
        internal Janus.Windows.GridEX.GridEX Dg = new Janus.Windows.GridEX.GridEX();

        public Form_MS_JalaseA()
        {
            Text = "جلسات شورا";
            RightToLeft = RightToLeft.Yes;
            RightToLeftLayout = true;
            Dg.Dock = DockStyle.Fill;
            Controls.Add(Dg);
            foreach (string column in new[] { "Id", "DateJs", "OnvanJs", "Mahal" })
                Dg.RootTable.Columns.Add(column).DataMember = column;
            Dg.DoubleClick += Dg_DoubleClick;
            // A tab's window stays for its next opening: closing the tab hides it.
            FormClosing += (s, e) => { e.Cancel = true; Hide(); };
        }

        public void Reset()
        {
            Dg.DataSource = ClsFunction.FunQry(false, "select Id,DateJs,OnvanJs,Mahal from H_Table_Jalase where code_dy='" + ClsFunction.code_dy + "' order by DateJs,Id");
        }

        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            if (Dg.CurrentRow == null) return;
            Form_MS_Mosavabe meeting = new Form_MS_Mosavabe();
            meeting.Id.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            meeting.ShowDialog();
            Reset();
        }
    }
}
