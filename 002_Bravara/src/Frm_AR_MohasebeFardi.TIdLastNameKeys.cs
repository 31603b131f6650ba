/*
 * Loads and edits an individual charge record on a form keyed by the ID typed into TId, and
 * provides the form's keyboard shortcuts. TId_TextChanged either fills the form from an existing
 * record or resets it for a new one. In both cases it sets which controls and toolbar buttons are
 * enabled. Form_ER_Adavat_KeyDown maps function keys to those same buttons and only acts when the
 * matching button is enabled, so the record state chosen by TId_TextChanged also decides which
 * shortcuts work.
 */
using fensaro;
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing.Printing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Fensaro;
using DevComponents.DotNetBar.Controls;
using DevComponents.Editors;
namespace Bravara
{
	public partial class Frm_AR_MohasebeFardi : Form
	{
		private void TId_TextChanged(object sender, EventArgs e)
		{
			// Assigning an empty string raises TextChanged again, so this handler runs a second
			// time with empty text and does the normal lookup then.
			if (this.TId.Text.Trim() == "0")
			{
				this.TId.Text = "";
				return;
			}
			this.TAvarez.ReadOnly = true;
			// The ID typed by the user is trimmed and its single quotes are doubled before it goes
			// into the query. Rows are also limited to the current ClsFunction.code_dy.
			this.dtr = ClsFunction.FunQry(false, "  select      DarsadTakhpiph,Takhpiph,Dasti,Mab, Id,CodeKhanevar, IdShaksh, NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardi.Avarez and code_dy='" + ClsFunction.code_dy + "') as Avarezn,Avarez , Noe, NoeSayer, ToleHesar, DateAvarez, Sharh, Mab,NameShaksh as  LastNameTag, ZaribAvarez,Shart_T  from Table_AR_MohasebeFardi where   Id='" + this.TId.Text.Trim().Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "'");
			if (this.dtr.Rows.Count > 0)
			{
				// The household and person IDs come from the first row, while every display field
				// below comes from the last row. When the query returns one row, both are the same
				// row.
				this.Idkhanevade = this.dtr.Rows[0]["CodeKhanevar"].ToString();
				this.CodeKhanevar = this.dtr.Rows[0]["CodeKhanevar"].ToString();
				this.IdShaksh = this.dtr.Rows[0]["IdShaksh"].ToString();
				this.TNameShakhash.Text = this.dtr.Rows[this.dtr.Rows.Count - 1]["NameShaksh"].ToString();
				this.Co1.SelectedIndex = (int)Convert.ToInt16(this.dtr.Rows[this.dtr.Rows.Count - 1]["Noe"].ToString());
				this.Co2.SelectedIndex = (int)Convert.ToInt16(this.dtr.Rows[this.dtr.Rows.Count - 1]["NoeSayer"].ToString());
				this.comboAV.SelectedIndex = (int)Convert.ToInt16(this.dtr.Rows[this.dtr.Rows.Count - 1]["ZaribAvarez"].ToString());
				this.TL.Text = this.dtr.Rows[this.dtr.Rows.Count - 1]["ToleHesar"].ToString();
				this.TDate.Text = this.dtr.Rows[this.dtr.Rows.Count - 1]["DateAvarez"].ToString();
				this.TSharh.Text = this.dtr.Rows[this.dtr.Rows.Count - 1]["Sharh"].ToString();
				this.TMabAvarez.Text = this.dtr.Rows[this.dtr.Rows.Count - 1]["Mab"].ToString();
				this.TDT.Text = this.dtr.Rows[this.dtr.Rows.Count - 1]["DarsadTakhpiph"].ToString();
				this.TMT.Text = this.dtr.Rows[this.dtr.Rows.Count - 1]["Takhpiph"].ToString();
				// Convert.ToBoolean on a string accepts only "True" or "False" (in any letter
				// case), so Dasti must be stored in that form.
				this.ChSaken.Checked = Convert.ToBoolean(this.dtr.Rows[this.dtr.Rows.Count - 1]["Dasti"].ToString());
				// The shown total is Mab minus Takhpiph, for example 1000 - 200 = 800.
				this.TMabkol.Text = (ClsFunction.Val(this.dtr.Rows[this.dtr.Rows.Count - 1]["Mab"].ToString()) - ClsFunction.Val(this.dtr.Rows[this.dtr.Rows.Count - 1]["Takhpiph"].ToString())).ToString();
				// An empty Shart_T falls back to index 3, the same default a new record gets.
				if (this.dtr.Rows[this.dtr.Rows.Count - 1]["Shart_T"].ToString() == "")
				{
					this.comboTakhfif.SelectedIndex = 3;
				}
				else
				{
					this.comboTakhfif.SelectedIndex = Convert.ToInt32(this.dtr.Rows[this.dtr.Rows.Count - 1]["Shart_T"].ToString());
				}
				// An existing record opens read-only. Only TId, Edit, toolStripButton1 and
				// toolStripButton3 stay active until editing is started.
				this.comboTakhfif.Enabled = false;
				this.ChSaken.Enabled = false;
				this.BtnMohasebe.Enabled = false;
				this.TMabAvarez.Enabled = false;
				this.TDT.Enabled = false;
				this.TMT.Enabled = false;
				this.comboAV.Enabled = false;
				this.TId.Enabled = true;
				this.TNameShakhash.Enabled = false;
				this.TSharh.Enabled = false;
				this.Co2.Enabled = false;
				this.TL.Enabled = false;
				this.TDate.Enabled = false;
				this.SaveButton.Enabled = false;
				this.EditButton.Enabled = true;
				this.toolStripButton1.Enabled = true;
				this.toolStripButton3.Enabled = true;
			}
			else
			{
				// No matching record means new-entry mode: the person and household IDs reset to
				// "0" and the fields are cleared or set to defaults.
				this.CodeKhanevar = "0";
				this.IdShaksh = "0";
				this.TNameShakhash.Text = "";
				this.TNameShakhash.Tag = "";
				this.TSharh.Text = "";
				DataTable dataTable = new DataTable();
				// This looks for enabled branches (En = 1) whose five code columns, trimmed and
				// joined with '/', equal ClsFunction.code_dy. Only the first match is used.
				dataTable = ClsFunction.FunQry(false, " SELECT        bank.name_b, shobe.fax FROM            bank INNER JOIN    shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND     bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE    ltrim(rtrim( shobe.code_a))+ '/'+ ltrim(rtrim( shobe.code_sha))+ '/'+ ltrim(rtrim( shobe.code_b1))+ '/'+ ltrim(rtrim( shobe.code_da))+ '/'+ ltrim(rtrim( shobe.code_dy))='" + ClsFunction.code_dy + "'  and    (shobe.En = 1) ");
				if (dataTable.Rows.Count > 0)
				{
					// Pre-fills the description with the first match's second column, its bank
					// name and ClsFunction.Name_dy. If nothing matches, the description stays
					// empty.
					this.TSharh.Text = "واریز به شماره حساب " + dataTable.Rows[0][1].ToString().Trim() + " بانک " + dataTable.Rows[0][0].ToString().Trim() + " بنام دهیاری " + ClsFunction.Name_dy;
				}
				this.TL.Text = "";
				// A new record's date defaults to Fensaro.set_data.date_roze.
				this.TDate.Text = Fensaro.set_data.date_roze;
				this.Co1.SelectedIndex = 0;
				this.Co2.SelectedIndex = 0;
				this.comboTakhfif.Enabled = true;
				this.comboTakhfif.SelectedIndex = 3;
				this.TMabAvarez.Text = "";
				this.TDT.Text = "";
				this.TMT.Text = "";
				this.ChSaken.Checked = false;
				this.TMabkol.Text = "";
				this.ChSaken.Enabled = true;
				this.BtnMohasebe.Enabled = true;
				this.TMabAvarez.Enabled = false;
				this.TDT.Enabled = false;
				this.TMT.Enabled = false;
				this.TId.Enabled = true;
				this.TNameShakhash.Enabled = true;
				this.TSharh.Enabled = true;
				this.Co2.Enabled = true;
				this.comboAV.Enabled = true;
				this.TL.Enabled = true;
				this.TDate.Enabled = true;
				this.SaveButton.Enabled = true;
				this.EditButton.Enabled = false;
				this.toolStripButton1.Enabled = false;
				this.toolStripButton3.Enabled = true;
			}
			// These fields are copied from the controls whichever branch ran, so they always
			// reflect the ID that was entered last.
			this.Mablagh_Kol = this.TMabkol.Text.Trim();
			this.IdAvarez = this.TId.Text.Trim();
			this.Idfard = this.IdShaksh;
			this.MohlateEgdam = this.TDate.Text;
		}
		private void Form_ER_Adavat_KeyDown(object sender, KeyEventArgs e)
		{
			// Return or Down in the ID box moves focus to the name box, and e.Handled stops any
			// further processing of the key.
			if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
			{
				if (this.TId.Focused)
				{
					e.Handled = true;
					this.TNameShakhash.Focus();
				}
			}
			else
			{
				if (e.KeyCode == Keys.Escape)
				{
					// The form is closed first. If it is then no longer visible, its tab page and
					// its Articles entries, both matched by the trimmed form title, are removed
					// from the main form. Any exception there is ignored.
					base.Close();
					try
					{
						if (!base.Visible)
						{
							Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[base.Text.Trim()]);
							Classfrm.SForm_main1.Articles.RemoveAll((Frm_main1.Article s) => s.FormTitle == base.Text.Trim());
						}
					}
					catch
					{
					}
				}
				// Each shortcut below runs only when its toolbar button is enabled, so a key does
				// nothing in a state where the button is off.
				if (e.KeyCode == Keys.F2)
				{
					if (this.NewButton.Enabled)
					{
						this.dgcount = 0;
						this.Reset1();
					}
				}
				else
				{
					if (e.KeyCode == Keys.F8)
					{
						if (this.EditButton.Enabled)
						{
							this.Edit();
						}
					}
					else
					{
						if (e.KeyCode == Keys.F6)
						{
							if (this.toolStripButton1.Enabled)
							{
								this.toolStripButton1_Click_1(null, null);
							}
						}
						else
						{
							if (e.KeyCode == Keys.F4)
							{
								if (this.SaveButton.Enabled)
								{
									// Focus moves to the navigator and the save button is selected
									// before Save runs, so focus leaves the current editor first.
									this.ActiveControl = this.BindingNavigator1;
									this.SaveButton.Select();
									this.Save();
								}
							}
							else
							{
								if (e.KeyCode == Keys.F5)
								{
									if (this.DeleteButton.Enabled)
									{
										this.Delete();
									}
								}
							}
						}
					}
				}
			}
		}
		private void TLastName_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F1)
			{
				// F1 sets Dgtype to 91 on the shared lookup form and then shows it modally.
				Classfrm.SForm_ER_Khanevar_F1.Dgtype = 91;
				Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
			}
			if (e.KeyCode == Keys.Return)
			{
				e.Handled = true;
				// Enter moves focus to the name box when tab 0 or tab 1 is selected. For any other
				// tab, focus stays where it is.
				if (this.tabControl2.SelectedTabIndex == 0)
				{
					this.TNameShakhash.Focus();
				}
				if (this.tabControl2.SelectedTabIndex == 1)
				{
					this.TNameShakhash.Focus();
				}
			}
		}
		private void TLastName_Leave(object sender, EventArgs e)
		{
		}
	}
}
