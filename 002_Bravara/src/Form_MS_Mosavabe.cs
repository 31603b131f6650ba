/*
 * Edits one header row of H_Table_Jalase together with five child tables whose rows point to it
 * through IdJ, with every query also filtered by ClsFunction.code_dy. dgshow loads each child
 * table into its own grid (Dg1 to Dg5). When a table has no rows, dgshow adds one placeholder row,
 * and it makes the grids read-only or editable according to whether the save button is enabled.
 * Save validates the header fields and asks for confirmation. It then either inserts the header
 * under an Id from ClsFunction.MaxId or updates the existing one. After that it deletes child rows
 * whose main text column is blank and calls IdShow. Reset, the toolbar buttons, the
 * F2/F4/F5/Escape keys and form closing all go through these methods, with the Id text box holding
 * the key of the current header.
 */
using System;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using System.Data;
using System.Data.OleDb;
using System.Data.SqlClient;
using CrystalDecisions.CrystalReports.Engine;
using calriro;

namespace Bravara
{
	public partial class Form_MS_Mosavabe : Form
	{
		/// <summary>
		/// Set to 1 after each save in either branch of Save, and back to 0 by New, F2 and form
		/// closing.
		/// </summary>
		public int dgcount = 0;
		/// <summary>
		/// Filled by Edit with the trimmed DateJs text at the moment the user confirms editing.
		/// </summary>
		private string GabliName = "";
		/// <summary>
		/// Filled by Edit with the trimmed Sharh text at the same moment as GabliName.
		/// </summary>
		private string GabliSharh = "";
		private string NoeChap = "";
		private System.ComponentModel.IContainer components = null;

		internal PanelEx PanelEx1;

		internal System.Windows.Forms.BindingNavigator BindingNavigator1;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
		internal System.Windows.Forms.ToolStripButton SaveToolStripButton;
		internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
		internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
		internal System.Windows.Forms.ToolStripButton DeleteButton;
		internal System.Windows.Forms.ToolStripButton NewButton;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
		internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
		internal DevComponents.DotNetBar.Controls.GroupPanel GroupPanel2;
		internal fensaro.TextboxX_chekadAll textboxX_chekad9;
		internal DevComponents.DotNetBar.LabelX labelX9;
		internal fensaro.TextboxX_chekadAll textboxX_chekad8;
		internal DevComponents.DotNetBar.LabelX labelX8;
		internal DevComponents.DotNetBar.LabelX labelX7;
		internal fensaro.TextboxX_chekadAll textboxX_chekad6;
		internal DevComponents.DotNetBar.LabelX labelX6;
		internal fensaro.TextboxX_chekadAll textboxX_chekad4;
		internal DevComponents.DotNetBar.LabelX labelX5;
		internal fensaro.TextboxX_chekadAll textboxX_chekad3;
		internal DevComponents.DotNetBar.LabelX labelX3;
		internal fensaro.TextboxX_chekadAll textboxX_chekad2;
		internal DevComponents.DotNetBar.LabelX labelX2;
		internal fensaro.TextboxX_chekadAll textboxX_chekad1;
		internal DevComponents.DotNetBar.LabelX labelX4;
		internal DevComponents.DotNetBar.LabelX LabelX1;
		internal fensaro.TextboxX_chekadAll TextBoxX1;
		internal fensaro.TextboxX_chekadAll textboxX_chekad5;
		internal DevComponents.DotNetBar.ButtonX buttonX2;
		internal DevComponents.DotNetBar.ButtonX buttonX1;
		internal DevComponents.DotNetBar.TabControl TabControl1;
		internal DevComponents.DotNetBar.TabControlPanel TabControlPanel1;
		internal DevComponents.DotNetBar.TabItem TabItem1;
		private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
		private DevComponents.DotNetBar.TabItem tabItem3;
		internal DevComponents.DotNetBar.TabControlPanel TabControlPanel2;
		internal DevComponents.DotNetBar.TabItem TabItem2;
		private System.Windows.Forms.GroupBox groupBox4;
		/// <summary>
		/// dgshow binds Dg1 to H_Table_JalaseDastorKar, Dg2 to H_Table_JalaseMadoein, Dg3 to
		/// H_Table_JalaseShekatkonandegan, Dg4 to H_Table_JalaseMBahs and Dg5 to
		/// H_Table_JalaseMMosavabe.
		/// </summary>
		internal Janus.Windows.GridEX.GridEX Dg1;
		private System.Windows.Forms.GroupBox groupBox3;
		internal fensaro.TextboxX_chekadAll Sharh;
		internal DevComponents.DotNetBar.LabelX labelX18;
		internal fensaro.TextboxX_chekadAll SaatP2;
		internal fensaro.TextboxX_chekadAll SaatP1;
		internal DevComponents.DotNetBar.LabelX labelX17;
		internal fensaro.TextboxX_chekadAll SaatS2;
		internal fensaro.TextboxX_chekadAll DateJs;
		internal fensaro.TextboxX_chekadAll SaatS1;
		internal fensaro.TextboxX_chekadAll OnvanJs;
		internal fensaro.TextboxX_chekadAll Mahal;
		internal DevComponents.DotNetBar.LabelX labelX16;
		internal DevComponents.DotNetBar.LabelX labelX15;
		internal DevComponents.DotNetBar.LabelX labelX14;
		internal DevComponents.DotNetBar.LabelX labelX13;
		internal DevComponents.DotNetBar.LabelX labelX12;
		internal DevComponents.DotNetBar.LabelX labelX11;
		internal DevComponents.DotNetBar.LabelX labelX10;
		/// <summary>
		/// Key of the header row being shown; an empty value means a new record, and dgshow, Save
		/// and FormClosing all build their WHERE clauses from it.
		/// </summary>
		internal fensaro.TextboxX_chekadAll Id;
		private DevComponents.DotNetBar.TabControlPanel tabControlPanel4;
		private DevComponents.DotNetBar.TabItem tabItem4;
		private System.Windows.Forms.GroupBox groupBox5;
		private System.Windows.Forms.GroupBox groupBox7;
		private System.Windows.Forms.GroupBox groupBox1;
		internal Janus.Windows.GridEX.GridEX Dg4;
		internal Janus.Windows.GridEX.GridEX Dg3;
		private System.Windows.Forms.GroupBox groupBox6;
		internal Janus.Windows.GridEX.GridEX Dg5;
		private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
		private System.Windows.Forms.ToolStripButton toolStripButton4;
		private System.Windows.Forms.ToolStripSeparator toolStripSeparator3;
		private System.Windows.Forms.ToolStripButton toolStripButton2;
		private System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
		private System.Windows.Forms.GroupBox groupBox2;
		internal fensaro.TextboxX_chekadAll TozihatM;
		private System.Windows.Forms.ContextMenuStrip contextMenuStrip1;
		private System.Windows.Forms.ToolStripMenuItem ایجادسطرToolStripMenuItem;
		private System.Windows.Forms.ToolStripMenuItem حذفسطرToolStripMenuItem;
		private System.Windows.Forms.ContextMenuStrip contextMenuStrip5;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem7;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem8;
		private System.Windows.Forms.ContextMenuStrip contextMenuStrip4;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem5;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem6;
		private System.Windows.Forms.ContextMenuStrip contextMenuStrip3;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem3;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem4;
		private System.Windows.Forms.ContextMenuStrip contextMenuStrip2;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem1;
		private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem2;
		internal Janus.Windows.GridEX.GridEX Dg2;
		internal DevComponents.DotNetBar.ButtonX ButtonX5;
		internal fensaro.TextboxX_chekadAll TDeh;
		internal DevComponents.DotNetBar.LabelX LDeh;
		internal DevComponents.DotNetBar.ButtonX buttonX3;
		private System.Windows.Forms.ToolStripDropDownButton toolStripDropDownButton1;
		private System.Windows.Forms.ToolStripMenuItem فرمA5ToolStripMenuItem;
		private System.Windows.Forms.ToolStripMenuItem فرمA4ToolStripMenuItem;
		public Form_MS_Mosavabe()
		{
			this.InitializeComponent();
		}
		/// <summary>
		/// Doubles each single quote so the value can sit inside a '...' SQL literal, for example
		/// O'Neil becomes O''Neil; null becomes an empty string.
		/// </summary>
		private static string EscapeSqlText(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}
		/// <summary>
		/// Clears the current record and reloads the grids for an empty Id, leaving focus on the
		/// date field.
		/// </summary>
		public void Reset()
		{
			// Assigning a space first means the Text really changes twice, so TextChanged is
			// raised even when Id was already empty.
			this.Id.Text = " ";
			this.Id.Text = "";
			this.DateJs.Focus();
			this.IdShow();
			this.dgshow();
		}
		private void buttonX2_Click(object sender, EventArgs e)
		{
		}
		/// <summary>
		/// Reloads all five grids for the current Id. Every failure is swallowed by the outer
		/// catch, so if the third query throws, Dg1 and Dg2 stay bound while Dg3 to Dg5 stay empty
		/// from the reset below.
		/// </summary>
		public void dgshow()
		{
			try
			{
				// Unbinding first means a grid whose query later fails shows nothing rather than
				// the previous record's rows.
				this.Dg1.DataSource = null;
				this.Dg2.DataSource = null;
				this.Dg3.DataSource = null;
				this.Dg4.DataSource = null;
				this.Dg5.DataSource = null;
				// These empty tables are replaced by the FunQry results below.
				DataTable newdtGroup = new DataTable();
				DataTable newdtVamPardakhte = new DataTable();
				DataTable newdtTakhfif = new DataTable();
				DataTable newdtMojodi = new DataTable();
				DataTable newdtLimited = new DataTable();
				// ROW_NUMBER gives each row a display number IdR counting 1, 2, 3… in Id order,
				// separate from the stored Id.
				newdtGroup = ClsFunction.FunQry(false, "select  IdJ, Id, code_dy, DastorKar,ROW_NUMBER() OVER(ORDER BY Id ASC) AS IdR from H_Table_JalaseDastorKar where  IdJ='" + ClsFunction.Val(this.Id.Text).ToString() + "' and   code_dy='" + ClsFunction.code_dy + "'  order by Id");
				// With no rows, one placeholder row is added so the grid has a line to type into.
				// The array values fill the selected columns in order: IdJ 0, Id 1, code_dy, then
				// an empty DastorKar. IdR is set separately because it is not in the array.
				if (newdtGroup.Rows.Count < 1)
				{
					newdtGroup.Rows.Add(new object[]
					{
						0,
						1,
						ClsFunction.code_dy,
						""
					});
					newdtGroup.Rows[0]["IdR"] = 1;
				}
				this.Dg1.DataSource = newdtGroup;
				newdtVamPardakhte = ClsFunction.FunQry(false, "select IdJ, Id, code_dy, CodeMeli, Name, Famili, Telphon, ErsalDavatName, DateErsal,ROW_NUMBER() OVER(ORDER BY Id ASC) AS IdR from H_Table_JalaseMadoein where  IdJ='" + ClsFunction.Val(this.Id.Text).ToString() + "' and   code_dy='" + ClsFunction.code_dy + "'  order by Id");
				if (newdtVamPardakhte.Rows.Count < 1)
				{
					// Only the first three columns are given here; ErsalDavatName is then set to
					// false so that boolean column holds a value instead of DBNull.
					newdtVamPardakhte.Rows.Add(new object[]
					{
						0,
						1,
						ClsFunction.code_dy
					});
					newdtVamPardakhte.Rows[0]["IdR"] = 1;
					newdtVamPardakhte.Rows[0]["ErsalDavatName"] = false;
				}
				this.Dg2.DataSource = newdtVamPardakhte;
				newdtTakhfif = ClsFunction.FunQry(false, "select IdJ, Id, code_dy, CodeMeli, Name, Famili, DateDavat, Semat, Vorod, Khoroj, geybat, Movajah, Dalilegeybat,ROW_NUMBER() OVER(ORDER BY Id ASC) AS IdR from H_Table_JalaseShekatkonandegan where  IdJ='" + ClsFunction.Val(this.Id.Text).ToString() + "' and   code_dy='" + ClsFunction.code_dy + "'  order by Id");
				if (newdtTakhfif.Rows.Count < 1)
				{
					newdtTakhfif.Rows.Add(new object[]
					{
						0,
						1,
						ClsFunction.code_dy
					});
					newdtTakhfif.Rows[0]["IdR"] = 1;
					// geybat and Movajah are boolean columns, so the placeholder gets false for
					// both rather than DBNull.
					newdtTakhfif.Rows[0]["geybat"] = false;
					newdtTakhfif.Rows[0]["Movajah"] = false;
				}
				this.Dg3.DataSource = newdtTakhfif;
				newdtMojodi = ClsFunction.FunQry(false, "select IdJ, Id, code_dy, MBahs, TedadMo, TedadMa,ROW_NUMBER() OVER(ORDER BY Id ASC) AS IdR from H_Table_JalaseMBahs where  IdJ='" + ClsFunction.Val(this.Id.Text).ToString() + "' and   code_dy='" + ClsFunction.code_dy + "'  order by Id");
				if (newdtMojodi.Rows.Count < 1)
				{
					// The two zeros fill TedadMo and TedadMa, so the count columns start at 0
					// rather than empty.
					newdtMojodi.Rows.Add(new object[]
					{
						0,
						1,
						ClsFunction.code_dy,
						"",
						0,
						0
					});
					newdtMojodi.Rows[0]["IdR"] = 1;
				}
				this.Dg4.DataSource = newdtMojodi;
				newdtLimited = ClsFunction.FunQry(false, "select IdJ, Id, code_dy, MMosavabe,ROW_NUMBER() OVER(ORDER BY Id ASC) AS IdR from H_Table_JalaseMMosavabe where  IdJ='" + ClsFunction.Val(this.Id.Text).ToString() + "' and   code_dy='" + ClsFunction.code_dy + "'  order by Id");
				if (newdtLimited.Rows.Count < 1)
				{
					newdtLimited.Rows.Add(new object[]
					{
						0,
						1,
						ClsFunction.code_dy,
						""
					});
					newdtLimited.Rows[0]["IdR"] = 1;
				}
				this.Dg5.DataSource = newdtLimited;
				// The save button's Enabled state decides editing: disabled makes every grid
				// read-only, while enabled allows edits except in the first column of each grid.
				if (!this.SaveToolStripButton.Enabled)
				{
					this.Dg1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
					this.Dg2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
					this.Dg3.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
					this.Dg4.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
					this.Dg5.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
				}
				else
				{
					this.Dg1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
					this.Dg2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
					this.Dg3.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
					this.Dg4.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
					this.Dg5.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True;
					this.Dg1.RootTable.Columns[0].EditType = Janus.Windows.GridEX.EditType.NoEdit;
					this.Dg2.RootTable.Columns[0].EditType = Janus.Windows.GridEX.EditType.NoEdit;
					this.Dg3.RootTable.Columns[0].EditType = Janus.Windows.GridEX.EditType.NoEdit;
					this.Dg4.RootTable.Columns[0].EditType = Janus.Windows.GridEX.EditType.NoEdit;
					this.Dg5.RootTable.Columns[0].EditType = Janus.Windows.GridEX.EditType.NoEdit;
				}
				// Each Row assignment has its own try, so a failure on one grid does not skip the
				// assignments for the grids after it.
				try
				{
					this.Dg1.Row = -3;
				}
				catch (Exception)
				{
				}
				try
				{
					this.Dg2.Row = -3;
				}
				catch (Exception)
				{
				}
				try
				{
					this.Dg3.Row = -3;
				}
				catch (Exception)
				{
				}
				try
				{
					this.Dg4.Row = -3;
				}
				catch (Exception)
				{
				}
				try
				{
					this.Dg5.Row = -3;
				}
				catch (Exception)
				{
				}
			}
			catch (Exception)
			{
			}
		}
		private void SaveToolStripButton_Click(object sender, EventArgs e)
		{
			this.Save();
		}
		/// <summary>
		/// Enter or Down in the last text field moves focus to the navigator toolbar.
		/// </summary>
		private void Sharh_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
			{
				base.ActiveControl = this.BindingNavigator1;
			}
		}
		/// <summary>
		/// Writes only the header columns to H_Table_Jalase; child tables are touched only by the
		/// deletes of blank rows that follow.
		/// </summary>
		public void Save()
		{
			DataTable newdtD = new DataTable();
			// When a header with Id 999999 already exists and the Id box is empty, meaning a new
			// record, the save is refused with an error and nothing is written.
			newdtD = ClsFunction.FunQry(false, "select Id from H_Table_Jalase where  Id ='999999' and code_dy='" + ClsFunction.code_dy + "' ");
			if (newdtD.Rows.Count > 0 && string.IsNullOrEmpty(this.Id.Text.Trim()))
			{
				FarsiMessageBox.MsgBox.ShowMessage(DevComponents.DotNetBar.Office2007ColorTable.Blue, "کد بزرگتر از 6 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				return;
			}
			// A title in OnvanJs is required, and DateJs must pass ClsFunction.IsDate; each
			// failure shows a message, focuses the field and returns.
			if (string.IsNullOrEmpty(this.OnvanJs.Text.Trim()))
			{
				FarsiMessageBox.MsgBox.ShowMessage(DevComponents.DotNetBar.Office2007ColorTable.Blue, "لطفا عنوان جلسه را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				this.OnvanJs.Focus();
				return;
			}
			if (!ClsFunction.IsDate(this.DateJs.Text))
			{
				FarsiMessageBox.MsgBox.ShowMessage(DevComponents.DotNetBar.Office2007ColorTable.Blue, "لطفا تاریخ جلسه را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				this.DateJs.Focus();
				return;
			}
			DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(DevComponents.DotNetBar.Office2007ColorTable.Blue, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			// Any answer other than Yes returns focus to DateJs without writing anything.
			if (dr != DialogResult.Yes)
			{
				this.DateJs.Focus();
				return;
			}
			DataTable dt = new DataTable();
			// The lookup decides between insert and update. A typed Id that matches no row also
			// goes to the insert branch.
			dt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(this.Id.Text.Trim()).ToString() + "' and code_dy='" + ClsFunction.code_dy + "'");
			if (dt.Rows.Count < 1)
			{
				// The new key comes from ClsFunction.MaxId, not from the typed text, so a typed
				// but unknown Id is replaced by the generated one.
				string newMaxId = ClsFunction.MaxId("H_Table_Jalase", this.Id.Text.Trim(), "");
				// The four time fields pass through ClsFunction.Val and ToString, while the text
				// fields go through toPersianSQL into N'...' literals.
				ClsFunction.FunQry(false, " insert into H_Table_Jalase( Id, code_dy, DateJs, SaatS1, SaatS2, SaatP1, SaatP2, OnvanJs, Mahal, Sharh,TozihatM)values('" + EscapeSqlText(newMaxId) + "','" + ClsFunction.code_dy + "','" + EscapeSqlText(this.DateJs.Text) + "','" + ClsFunction.Val(this.SaatS1.Text).ToString() + "','" + ClsFunction.Val(this.SaatS2.Text).ToString() + "','" + ClsFunction.Val(this.SaatP1.Text).ToString() + "','" + ClsFunction.Val(this.SaatP2.Text).ToString() + "',N'" + ClsFunction.toPersianSQL(this.OnvanJs.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(this.Mahal.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(this.Sharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(this.TozihatM.Text.Trim()) + "')  ");
				this.dgcount = 1;
				// Id is updated before the deletes below so they target the row just inserted.
				this.Id.Text = newMaxId;
				// Each delete removes child rows whose main text column (DastorKar, Name, MBahs,
				// MMosavabe, Name) is empty or null for this header, which includes untouched
				// placeholder rows from dgshow.
				ClsFunction.FunQry(false, "delete from H_Table_JalaseDastorKar  where  (DastorKar='' or DastorKar is null) and  IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseMadoein  where  (Name='' or Name is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseMBahs  where  (MBahs='' or MBahs is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseMMosavabe  where  (MMosavabe='' or MMosavabe is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseShekatkonandegan  where  (Name='' or Name is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				// Refreshes the form through IdShow after the insert.
				this.IdShow();
			}
			else
			{
				// Updates every editable header column of the row matched by the trimmed Id text.
				// The time values are written inside N'...' quotes here, unlike in the insert.
				ClsFunction.FunQry(false, "update H_Table_Jalase set TozihatM=N'" + ClsFunction.toPersianSQL(this.TozihatM.Text.Trim()) + "',DateJs = '" + EscapeSqlText(this.DateJs.Text) + "',SaatS1 = N'" + ClsFunction.Val(this.SaatS1.Text.Trim()).ToString() + "',SaatS2 = N'" + ClsFunction.Val(this.SaatS2.Text.Trim()).ToString() + "',SaatP1 = N'" + ClsFunction.Val(this.SaatP1.Text.Trim()).ToString() + "',SaatP2 = N'" + ClsFunction.Val(this.SaatP2.Text.Trim()).ToString() + "',OnvanJs = N'" + ClsFunction.toPersianSQL(this.OnvanJs.Text.Trim()) + "', Mahal= N'" + ClsFunction.toPersianSQL(this.Mahal.Text.Trim()) + "', Sharh = N'" + ClsFunction.toPersianSQL(this.Sharh.Text.Trim()) + "' where Id = '" + EscapeSqlText(this.Id.Text.Trim()) + "'  and code_dy='" + ClsFunction.code_dy + "' ");
				this.dgcount = 1;
				// Same blank-row cleanup as in the insert branch, now for the existing Id.
				ClsFunction.FunQry(false, "delete from H_Table_JalaseDastorKar  where  (DastorKar='' or DastorKar is null) and  IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseMadoein  where  (Name='' or Name is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseMBahs  where  (MBahs='' or MBahs is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseMMosavabe  where  (MMosavabe='' or MMosavabe is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				ClsFunction.FunQry(false, "delete from H_Table_JalaseShekatkonandegan  where  (Name='' or Name is null) and IdJ='" + EscapeSqlText(this.Id.Text.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "'");
				this.IdShow();
			}
		}
		private void Id_TextChanged(object sender, EventArgs e)
		{
		}
		/// <summary>
		/// Starts a new record: dgcount goes back to 0 and Reset clears Id and reloads empty grids.
		/// </summary>
		private void NewButton_Click(object sender, EventArgs e)
		{
			this.dgcount = 0;
			this.Reset();
		}
		private void EditButton_Click(object sender, EventArgs e)
		{
			this.Edit();
		}
		/// <summary>
		/// Escape closes F1Form_EP_Adavat if it is visible, otherwise this form. F2, F4 and F5 run
		/// New, Save and Delete, but only when the matching toolbar button is enabled. F8 does
		/// nothing.
		/// </summary>
		private void Form_EP_Adavat_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.Escape)
			{
				if (Classfrm.F1Form_EP_Adavat.Visible)
				{
					Classfrm.F1Form_EP_Adavat.Close();
				}
				else
				{
					base.Close();
					try
					{
						// FormClosing can cancel the close, so the main window's tab page and
						// Articles entries (both matched by this form's Text) are removed only
						// when the form really became hidden.
						if (!base.Visible)
						{
							Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[base.Text.Trim()]);
							Classfrm.SForm_main1.Articles.RemoveAll((Frm_main1.Article s) => s.FormTitle == base.Text.Trim());
						}
					}
					catch (Exception)
					{
					}
				}
			}
			// Escape also reaches this check, but it matches none of F2, F4 or F5, so it has no
			// further effect here.
			if (e.KeyCode == Keys.F2)
			{
				if (this.NewButton.Enabled)
				{
					this.dgcount = 0;
					this.Reset();
				}
			}
			else
			{
				if (e.KeyCode != Keys.F8)
				{
					if (e.KeyCode == Keys.F4)
					{
						if (this.SaveToolStripButton.Enabled)
						{
							this.Save();
						}
					}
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
		/// <summary>
		/// Asks for confirmation naming the current Id; on anything but Yes, focus returns to
		/// DateJs and nothing changes.
		/// </summary>
		public void Edit()
		{
			DialogResult r = FarsiMessageBox.MsgBox.ShowMessage(DevComponents.DotNetBar.Office2007ColorTable.Blue, "آیا می خواهید کد " + this.Id.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (r != DialogResult.Yes)
			{
				this.DateJs.Focus();
				return;
			}
			// Records the date and Sharh values as they were before editing starts.
			this.GabliName = this.DateJs.Text.Trim();
			this.GabliSharh = this.Sharh.Text.Trim();
			this.SetEdite();
			this.DateJs.Focus();
		}
		private void SetEdite()
		{
		}
		/// <summary>
		/// Blocks closing when the Id box is disabled, and asks before closing when a new, unsaved
		/// record has content.
		/// </summary>
		private void Form_EP_Adavat_FormClosing(object sender, FormClosingEventArgs e)
		{
			if (!this.Id.Enabled)
			{
				FarsiMessageBox.MsgBox.ShowMessage(DevComponents.DotNetBar.Office2007ColorTable.Blue, "کد " + this.Id.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				e.Cancel = true;
				return;
			}
			DataTable newdt = new DataTable();
			newdt = ClsFunction.FunQry(false, "select * from H_Table_Jalase where Id='" + ClsFunction.Val(this.Id.Text.Trim()).ToString() + "' and code_dy='" + ClsFunction.code_dy + "'");
			// The prompt appears only when no header row exists for Id and at least one of
			// OnvanJs, the four time fields or Mahal is non-empty. A form with only DateJs, Sharh
			// or TozihatM filled closes without asking.
			if (newdt.Rows.Count < 1 && (this.OnvanJs.Text.Trim() != "" | this.SaatS1.Text.Trim() != "" | this.SaatS2.Text.Trim() != "" | this.SaatP1.Text.Trim() != "" | this.SaatP2.Text.Trim() != "" | this.Mahal.Text.Trim() != ""))
			{
				DialogResult result = FarsiMessageBox.MsgBox.ShowMessage(DevComponents.DotNetBar.Office2007ColorTable.Blue, "اطلاعات فوق ثبت نشده است آیا می خواهید خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				if (result != DialogResult.Yes)
				{
					e.Cancel = true;
					return;
				}
			}
			// When closing goes ahead, the form is reset, which runs dgshow's five queries again
			// for an empty Id.
			this.dgcount = 0;
			this.Reset();
		}
		private void DeleteButton_Click(object sender, EventArgs e)
		{
			this.Delete();
		}
	}
}
