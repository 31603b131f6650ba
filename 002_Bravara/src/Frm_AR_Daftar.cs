/*
 * Shows an account ledger for one person, or for everyone, with an optional date range, and lets
 * the user edit each entry's description in place. The user types a last name, and TLastName_Leave
 * looks it up in the database to store the chosen person's ids in the Tag properties of TLastName
 * and TName. dgshow then reads those tags and the date boxes and builds a seven-branch UNION
 * query, one branch per kind of entry, each marked by Noe. It adds a running-total column and
 * binds the result to the grid. Editing a grid cell calls UpdateRow, which writes the text back to
 * the table chosen by Noe and logs the change through ClsFunction.Amalkard. Text edits to any
 * filter box unbind the grid, so the user must press LoadButton to see results again.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace Bravara
{
	/// <summary>
	/// The form is meant to be reused: FormClosing cancels the close and hides it, and other forms
	/// reach it through Classfrm.SFrm_AR_Daftar.
	/// </summary>
	public class Frm_AR_Daftar : Form
	{
		/// <summary>
		/// Scratch accumulator for the running total in dgshow; it is set back to zero before and
		/// after each row's sum.
		/// </summary>
		double sumrows;
		internal DevComponents.DotNetBar.PanelEx PanelEx1;
		internal Janus.Windows.GridEX.GridEX Dg;
		internal System.Windows.Forms.BindingNavigator BindingNavigator1;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
		internal System.Windows.Forms.ToolStripButton LoadButton;
		internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
		internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
		private DevComponents.DotNetBar.TabControl tabControl2;
		private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
		internal DevComponents.DotNetBar.LabelX labelX3;
		/// <summary>
		/// Lower date bound: dgshow compares the date columns with &gt;= against this text.
		/// </summary>
		internal fensaro.TextboxX_chekadAll TAzdate;
		/// <summary>
		/// Shows the resolved person's name and is disabled in the designer, so only code fills it;
		/// its Tag holds the Id used by dgshow's person filter.
		/// </summary>
		internal fensaro.TextboxX_chekadAll TName;
		internal DevComponents.DotNetBar.LabelX labelX5;
		/// <summary>
		/// Upper date bound: dgshow compares the date columns with &lt;= against this text.
		/// </summary>
		internal fensaro.TextboxX_chekadAll TTadate;
		internal DevComponents.DotNetBar.LabelX LabelX1;
		/// <summary>
		/// Typed search text for the last name; after a lookup its Tag holds the CodeKhanevar used
		/// by dgshow's person filter.
		/// </summary>
		internal fensaro.TextboxX_chekadAll TLastName;
		private DevComponents.DotNetBar.TabItem tabItem3;
		internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
		internal System.Windows.Forms.ToolStripSeparator ToolStripSeparator6;
		internal System.Windows.Forms.ToolStripMenuItem AtfButton;
		private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
		private System.Windows.Forms.ToolStripButton ExcelButton;
		/// <summary>
		/// When true, Reset keeps the current filters and grid. FormClosing sets it back to false
		/// before calling Reset, so closing always clears the form.
		/// </summary>
		public bool HasName = false;
		private System.ComponentModel.IContainer components = null;

		public Frm_AR_Daftar()
		{
			InitializeComponent();
		}
		
		/// <summary>
		/// Resolves a typed last name into a person, but only when nothing is resolved yet (TName
		/// empty). One match is filled in directly, several open the selection dialog, and none
		/// shows an error.
		/// </summary>
		private void TLastName_Leave(object sender, EventArgs e)
		{ if (TLastName.Text.Trim() != "" && TName.Text.Trim() == "")
			{ DataTable Dt = new DataTable();
			
				// Collects people from both Table_AR_Avaledore and Table_AR_Mohasebe_ZirList whose
				// family code matches a Table_ER_Khanevar_Afrad row with a LastName containing the
				// typed text. The personal details are pulled from that table by correlated
				// subqueries. UNION drops duplicate rows, so a person found in both sources counts
				// once. The text is read through Classfrm.SFrm_AR_Daftar and passed through
				// toPersianSQL before being placed in the LIKE pattern.
				Dt = ClsFunction.FunQry(false, "select Name as Id,LastName as CodeKhanevar,(select DateTavallod from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName  and code_dy='" + ClsFunction.code_dy + "') as DateTavallod,(select ShShenasname from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName  and code_dy='" + ClsFunction.code_dy + "') as ShShenasname,(select NamePedar from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as NamePedar,(select CodeMelli from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as CodeMelli ,(select Name from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as Name,(select LastName from Table_ER_Khanevar_Afrad where Id=Table_AR_Avaledore.Name and CodeKhanevar=Table_AR_Avaledore.LastName and code_dy='" + ClsFunction.code_dy + "') as LastName from Table_AR_Avaledore where code_dy='" + ClsFunction.code_dy + "' and LastName in (select CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Daftar.TLastName.Text) + "%' and code_dy='" + ClsFunction.code_dy + "')  union select IdAfrad as Id,IdKanevar as CodeKhanevar ,(select DateTavallod from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar  and code_dy='" + ClsFunction.code_dy + "') as DateTavallod,(select ShShenasname from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as ShShenasname,(select NamePedar from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as NamePedar ,(select CodeMelli from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as CodeMelli,(select Name from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as Name,(select LastName from Table_ER_Khanevar_Afrad where Id=Table_AR_Mohasebe_ZirList.IdAfrad and CodeKhanevar=Table_AR_Mohasebe_ZirList.IdKanevar and code_dy='" + ClsFunction.code_dy + "') as LastName from Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy + "'  and IdKanevar in (select CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Daftar.TLastName.Text) + "%' and code_dy='" + ClsFunction.code_dy + "')");
					// With exactly one row, Rows.Count - 1 is 0. The Ids go into the Tags, which
					// dgshow later uses as the filter key.
					if (Dt.Rows.Count == 1)
					{ TName.Tag = Dt.Rows[Dt.Rows.Count - 1]["Id"].ToString();
						TName.Text = Dt.Rows[Dt.Rows.Count - 1]["Name"].ToString();
						TLastName.Tag = Dt.Rows[Dt.Rows.Count - 1]["CodeKhanevar"].ToString();
						TLastName.Text = Dt.Rows[Dt.Rows.Count - 1]["LastName"].ToString();
					}
					// Several matches open the shared selection dialog in mode 16. Focus then
					// returns to the last-name box, and the method returns without filling
					// anything itself.
					if (Dt.Rows.Count > 1)
					{ if (string.IsNullOrEmpty(TName.Text.Trim()))
						{ Classfrm.SForm_ER_Khanevar_F1.Dgtype = 16;
							Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
							TLastName.Focus();
							return;
						}
					}
					// No match: after the message, clearing the text raises TLastName_TextChanged,
					// which also resets both Tags.
					if (Dt.Rows.Count < 1)
					{ if (TLastName.Text.Trim() != "")
						{ FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							TLastName.Text = "";
							TLastName.Focus();
						
						}
					}
			}
		}

        /// <summary>
        /// F1 opens the same selection dialog as the Leave handler, but with Dgtype 15 instead of
        /// 16.
        /// </summary>
        private void TLastName_KeyDown(object sender, KeyEventArgs e)
        { if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 15;
                Classfrm.SForm_ER_Khanevar_F1.ShowDialog();
            }
        }

        /// <summary>
        /// Any key other than Return, the arrow keys, F12 or F2 counts as a new search. It forgets
        /// the resolved person so the next Leave looks them up again. Clearing TName raises
        /// TName_TextChanged as well.
        /// </summary>
        private void TLastName_KeyUp(object sender, KeyEventArgs e)
        { if (e.KeyCode!=Keys.Return && e.KeyCode!=Keys.Down && e.KeyCode!=Keys.Up && e.KeyCode!=Keys.Right && e.KeyCode!=Keys.Left && e.KeyCode!=Keys.F12 && e.KeyCode!=Keys.F2)
			{ TName.Text = "";
				TLastName.Tag = "";
				TName.Tag = "";
			}
        }

        /// <summary>
        /// UpdateData commits any pending grid edit before dgshow rebinds the grid with fresh data.
        /// </summary>
        private void LoadButton_Click(object sender, EventArgs e)
        {
			Dg.UpdateData();

            dgshow();
		}
		/// <summary>
		/// Rebuilds the whole ledger from the database. It clears the grid, builds the date and
		/// person conditions, runs one UNION query, adds the running total sumMande, and binds the
		/// result. Each branch returns the same ten columns (IdTartib, Id, Noe, Tozihat, mande,
		/// Date1, MablaghAvarez1, MablaghDaryaft1, shomare1, sharh1), so they can be combined.
		/// </summary>
		public void dgshow()
        { try
            { Dg.DataSource = null;
			} catch { }
			sumrows = 0;
			DataTable Dt = new DataTable();
			

			// Every branch filters on a different date column, so one condition string is kept per
			// column. All stay empty when both date boxes are blank, which means no date filter.
			string shartDateDaryaft = "";
            string shartDateKolli = "";
            string shartDateMohasebe = "";
            string shartTDate2 = "";
            string shartDateAvarez = "";

			// Both bounds set: each condition is a closed range. Doubling single quotes keeps a
			// typed quote inside the SQL literal.
			if (TAzdate.Text.Trim() != "" && TTadate.Text.Trim() != "")
			{
                shartDateDaryaft = @"  and DateDaryaft>='" + TAzdate.Text.Trim().Replace("'", "''") + @"' and DateDaryaft<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartDateKolli = @" and DateKolli>='" + TAzdate.Text.Trim().Replace("'", "''") + @"' and DateKolli<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartDateMohasebe = @"  and DateMohasebe>='" + TAzdate.Text.Trim().Replace("'", "''") + @"' and DateMohasebe<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartTDate2 = @" and  TDate2>='" + TAzdate.Text.Trim().Replace("'", "''") + @"' and TDate2<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartDateAvarez = @" and  DateAvarez>='" + TAzdate.Text.Trim().Replace("'", "''") + @"' and DateAvarez<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";

            }
            // Only the lower bound set. For example, TAzdate "1400/01/01" gives " and
            // DateDaryaft>='1400/01/01'" for the first condition.
            if (TAzdate.Text.Trim() != "" && TTadate.Text.Trim() == "")
            {
                shartDateDaryaft = @"  and DateDaryaft>='" + TAzdate.Text.Trim().Replace("'", "''") + @"'  ";
                shartDateKolli = @" and DateKolli>='" + TAzdate.Text.Trim().Replace("'", "''") + @"'  ";
                shartDateMohasebe = @"  and DateMohasebe>='" + TAzdate.Text.Trim().Replace("'", "''") + @"'  ";
                shartTDate2 = @" and  TDate2>='" + TAzdate.Text.Trim().Replace("'", "''") + @"' ";
                shartDateAvarez = @" and  DateAvarez>='" + TAzdate.Text.Trim().Replace("'", "''") + @"'  ";

            }
            // Only the upper bound set: each condition becomes a single <= comparison.
            if (TAzdate.Text.Trim() == "" && TTadate.Text.Trim() != "")
            {
                shartDateDaryaft = @"   and DateDaryaft<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartDateKolli = @"  and DateKolli<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartDateMohasebe = @"   and DateMohasebe<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartTDate2 = @"  and TDate2<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";
                shartDateAvarez = @"  and DateAvarez<='" + TTadate.Text.Trim().Replace("'", "''") + @"' ";

            }

            // These base conditions always require positive ids. They end in "and" so the code_dy
            // condition can follow directly. st1 and sta1 use the column names of
            // Table_AR_Avaledore and Table_AR_Mohasebe_ZirList; st2 uses those of the two
            // MohasebeFardi tables.
            string st1 = " LastName>0 and Name >0 and  ";
            string sta1 = " IdKanevar>0 and IdAfrad >0 and  ";

            string st2 = " CodeKhanevar>0 and IdShaksh >0 and  ";
            // With a person resolved, each table's id pair is joined as "family/person" text and
            // compared with the Tags. For example, LastName Tag "12" and Name Tag "3" match rows
            // whose pair forms '12/3'. If TName is empty, every person in code_dy is listed.
            if (TName.Text.Trim() != "")
            {
                st1 = st1 + @" cast (LastName as nvarchar(10)) +'/'+ cast( Name as nvarchar(10)) ='" + TLastName.Tag + @"/" + TName.Tag + @"' and  ";
                sta1 = sta1 + @" cast (IdKanevar as nvarchar(10)) +'/'+ cast( IdAfrad as nvarchar(10)) ='" + TLastName.Tag + @"/" + TName.Tag + @"' and  ";

                st2 = st2 + @" cast (CodeKhanevar as nvarchar(10)) +'/'+ cast( IdShaksh as nvarchar(10)) ='" + TLastName.Tag + @"/" + TName.Tag + @"' and  ";

            }
            string strqry2 = "";
            // Noe 4: the Talab amount on the DateDaryaft date. mande is -Talab, so it lowers the
            // running total.
            strqry2 = @" select '2' as IdTartib,Id,'4' as Noe,SharheDarftar4 as Tozihat,(-1 * Talab )as mande, DateDaryaft as Date1,'0' as MablaghAvarez1,Talab as MablaghDaryaft1,ShomareFish as shomare1,N'اول دوره دریافت عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + @"' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1 ";
            strqry2 = strqry2 + " from Table_AR_Avaledore where " + st1 + @"   code_dy='" + ClsFunction.code_dy + @"'    and Talab<>'0' " + shartDateDaryaft + @" ";
            strqry2 = strqry2 + @" union  ";
            // Noe 1: the same Talab amount, dated DateKolli, entered as +Talab. IdTartib '1' sorts
            // these rows ahead of all others.
            strqry2 = strqry2 + @" select '1' as IdTartib,Id,'1' as Noe,SharheDarftar1 as Tozihat, Talab as mande,  DateKolli as Date1,Talab as MablaghAvarez1,'0' as MablaghDaryaft1,'' as shomare1,'اول دوره بابت عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + @"' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1  ";
            strqry2 = strqry2 + " from Table_AR_Avaledore where  " + st1 + @"   code_dy='" + ClsFunction.code_dy + @"'   and Talab<>'0' " + shartDateKolli + @"  ";
            strqry2 = strqry2 + @" union  ";
            // Noe 2: Bedehi entered as a negative mande. Bedehi is cast to bigint before the minus
            // sign is applied.
            strqry2 = strqry2 + @" select '2' as IdTartib,Id,'2' as Noe,SharheDarftar2 as Tozihat,(  -cast(Bedehi as bigint))as mande,  DateKolli as Date1,'0' as MablaghAvarez1,Bedehi as MablaghDaryaft1,'' as shomare1,N'اول دوره بدهی دهیاری عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + @"' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1  ";
            strqry2 = strqry2 + " from Table_AR_Avaledore where  " + st1 + @"    code_dy='" + ClsFunction.code_dy + @"' and Bedehi<>'0'  " + shartDateKolli + @"  ";
            strqry2 = strqry2 + @" union  ";
            // Noe 3: Bedehi entered as a positive mande on DateDaryaft, with the amount column
            // shown negated.
            strqry2 = strqry2 + @" select '2' as IdTartib,Id,'3' as Noe,SharheDarftar3 as Tozihat, Bedehi as mande,  DateDaryaft as Date1,'0' as MablaghAvarez1,(-1 * Bedehi ) as MablaghDaryaft1,ShomareFish as shomare1,N'اول دوره پرداخت بدهی دهیاری عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + @"' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1  ";
            strqry2 = strqry2 + " from Table_AR_Avaledore where  " + st1 + @"    code_dy='" + ClsFunction.code_dy + @"'   and Bedehi<>'0'  " + shartDateDaryaft + @"  ";
            strqry2 = strqry2 + @" union  ";
            // Noe 5 rows use IdGabz as their Id, and UpdateRow matches on IdGabz for this Noe.
            // mande is MablaghAvarez + Moavaghe - Takhfif plus ArzeshAfzode, where a null
            // ArzeshAfzode counts as 0. For example, 1000 + 200 - 50 + null gives 1150. The date
            // comes from the parent Table_AR_Mohasebe row.
            strqry2 = strqry2 + @" select '5' as IdTartib,IdGabz as Id,'5' as Noe,SharheDaftarAvarez as Tozihat,( MablaghAvarez  + Moavaghe - Takhfif + isnull(ArzeshAfzode,0))as mande,   (select DateMohasebe from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe and code_dy='" + ClsFunction.code_dy + @"') as Date1,( MablaghAvarez + Moavaghe -  Takhfif ) as MablaghAvarez1, '0' as MablaghDaryaft1,(cast((select REPLACE (DateMohasebe,'/','') from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe and code_dy='" + ClsFunction.code_dy + @"') as nvarchar(10))+cast (IdKanevar as nvarchar(10))+ cast (IdAfrad as nvarchar(10))+ cast (IdGabz as nvarchar(10))) as shomare1,'محاسبه عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + @"' and Id in (select IdAvarez from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe and code_dy='" + ClsFunction.code_dy + @"' ))as nvarchar(150)) as sharh1 ";
            // The date range applies to the parent calculation's DateMohasebe, not to this table,
            // through the IdMohasebe IN subquery.
            strqry2 = strqry2 + " from Table_AR_Mohasebe_ZirList where " + sta1 + @"  code_dy='" + ClsFunction.code_dy + @"' and IdMohasebe in (select Id from Table_AR_Mohasebe where code_dy='" + ClsFunction.code_dy + @"' " + shartDateMohasebe + @" ) ";
            strqry2 = strqry2 + @" union ";
            // Noe 7: mande is TMabkol2 minus the sum of matching Table_AR_Avarez_Daryaft payments,
            // which is 0 when there are none. For example, 500 with payments of 200 and 100 gives
            // 200. shomare1 joins the slash-free date and the ids into one text.
            strqry2 = strqry2 + @" select '6' as IdTartib,Id,'7' as Noe,TSharh2 as Tozihat,( TMabkol2 - (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where IdAvarez =Table_AR_MohasebeFardiParvane.Id and TAvarez=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + ClsFunction.code_dy + @"') )as mande,  TDate2 as Date1, TMabkol2 as MablaghAvarez1, (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where code_dy='" + ClsFunction.code_dy + @"' and IdAvarez =Table_AR_MohasebeFardiParvane.Id  and TAvarez=Table_AR_MohasebeFardiParvane.Avarez)  as MablaghDaryaft1,REPLACE(TDate2, '/', '') + cast (CodeKhanevar as nvarchar(10))+ cast (IdShaksh as nvarchar(10))+ cast (Id as nvarchar(10)) as shomare1,'محاسبه عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + @"'  and Id=Table_AR_MohasebeFardiParvane.Avarez )as nvarchar(150)) as sharh1  ";
            strqry2 = strqry2 + " from Table_AR_MohasebeFardiParvane where " + st2 + @"    code_dy='" + ClsFunction.code_dy + @"' " + shartTDate2 + @"   ";
			strqry2 = strqry2 + @" union ";
			// Noe 6: the same payment subtraction, applied to Mab-Takhpiph from
			// Table_AR_MohasebeFardi.
			strqry2 = strqry2 + @" select '6' as IdTartib,Id,'6' as Noe,Sharh as Tozihat,( Mab-Takhpiph - (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where IdAvarez =Table_AR_MohasebeFardi.Id  and TAvarez=Table_AR_MohasebeFardi.Avarez  and code_dy='" + ClsFunction.code_dy + @"')  )as mande,  DateAvarez as Date1, Mab-Takhpiph as MablaghAvarez1, (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where IdAvarez =Table_AR_MohasebeFardi.Id  and TAvarez=Table_AR_MohasebeFardi.Avarez  and code_dy='" + ClsFunction.code_dy + @"')  as MablaghDaryaft1,REPLACE(DateAvarez, '/', '') + cast (CodeKhanevar as nvarchar(10))+ cast (IdShaksh as nvarchar(10))+ cast (Id as nvarchar(10)) as shomare1,'محاسبه عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + ClsFunction.code_dy + @"'  and Id=Table_AR_MohasebeFardi.Avarez )as nvarchar(150)) as sharh1  ";
			// Sorting by IdTartib then Date1 puts the Noe 1 rows first. The running total below
			// follows this order.
			strqry2 = strqry2 + " from Table_AR_MohasebeFardi where " + st2 + @"    code_dy='" + ClsFunction.code_dy + @"' " + shartDateAvarez + @"  order by IdTartib,Date1 ";

			Dt = ClsFunction.FunQry(false, strqry2);

			// Extra column, computed in memory, that holds the running balance for each row.
			Dt.Columns.Add("sumMande", typeof(Double));

			// For each row i, adds up mande for rows 0 through i and treats an empty mande as 0.
			// For example, mande values 100, -40 and 25 give sumMande 100, 60 and 85.
			for(int i = 0; i<Dt.Rows.Count;i++)
            { string st11 = "0";
                for (int j = 0; j <= i; j++)
                { if (Dt.Rows[j]["mande"].ToString()=="")
                        st11 = "0";
                    else 
                    
                    st11 = Dt.Rows[j]["mande"].ToString();
                    sumrows = Convert.ToDouble(st11)+sumrows;
                }
                Dt.Rows[i]["sumMande"] = Convert.ToDouble(sumrows);

                sumrows = 0;
            }


			Dg.DataSource = Dt;

			Dg.Row = -3;
        }

        /// <summary>
        /// Every finished cell edit is written straight back to the database.
        /// </summary>
        private void Dg_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
			UpdateRow();
		}

		/// <summary>
		/// Saves the edited description. It reads the row at CurrentRow.AbsolutePosition - 1,
		/// compares cell 8 with the Noe values "1" to "7" to pick a table and column, writes cell
		/// 7's text there, and uses cell 0 as the row key. These indexes depend on the column order
		/// in the grid's designer layout.
		/// </summary>
		public void UpdateRow()
		{ if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "1")
			{ ClsFunction.FunQry(false, "update Table_AR_Avaledore set SharheDarftar1=N'" + ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()).Replace("'", "''") + "' where code_dy='" + ClsFunction.code_dy + "' and Id='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + "'");
			}
			if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "2")
			{ ClsFunction.FunQry(false, "update Table_AR_Avaledore set SharheDarftar2=N'" + ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()).Replace("'", "''") + "' where code_dy='" + ClsFunction.code_dy + "' and Id='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + "'");
			}
			if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "3")
			{ ClsFunction.FunQry(false, "update Table_AR_Avaledore set SharheDarftar3=N'" + ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()).Replace("'", "''") + "' where code_dy='" + ClsFunction.code_dy + "' and Id='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + "'");
			}
			if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "4")
			{ ClsFunction.FunQry(false, "update Table_AR_Avaledore set SharheDarftar4=N'" + ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()).Replace("'", "''") + "' where code_dy='" + ClsFunction.code_dy + "' and Id='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + "'");
			}
			// Noe 5 rows carry IdGabz in their Id column, so the update matches on IdGabz.
			if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "5")
			{ ClsFunction.FunQry(false, "update Table_AR_Mohasebe_ZirList set SharheDaftarAvarez=N'" + ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()).Replace("'", "''") + "' where code_dy='" + ClsFunction.code_dy + "' and IdGabz='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + "'");
			}
			// Noe 6 and 7 use parameters on the shared Fensaro.set_data.con, opening it only when
			// it is closed. Any error is swallowed, so a failed save is silent.
			if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "6")
			{ try
				{ if (Fensaro.set_data.con.State == ConnectionState.Closed) Fensaro.set_data.con.Open();
				System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand("update Table_AR_MohasebeFardi set Sharh=@Tozihat where code_dy=@code_dy and Id=@Id", Fensaro.set_data.con);
				cmd.Parameters.AddWithValue("Tozihat", ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()));
				cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				cmd.Parameters.AddWithValue("Id", Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString());
				cmd.ExecuteNonQuery();
				}
				catch (Exception) { }
			}
			if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "7")
			{ try
				{ if (Fensaro.set_data.con.State == ConnectionState.Closed) Fensaro.set_data.con.Open();
				System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand("update Table_AR_MohasebeFardiParvane set TSharh2=@Tozihat where code_dy=@code_dy and Id=@Id", Fensaro.set_data.con);
				cmd.Parameters.AddWithValue("Tozihat", ClsFunction.toPersianSQL(Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString()));
				cmd.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				cmd.Parameters.AddWithValue("Id", Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString());
				cmd.ExecuteNonQuery();
				}
				catch (Exception) { }
			}
            // The audit entry is written whatever Noe the row had, even if no update matched. The
            // time is built without zero padding, for example 9:5:3.
            string amal = "کد:" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString() + ",توضیحات:" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[7].Value.ToString();
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
            Classfrm.dRemoteDate.Hour.ToString() + @":" +
                Classfrm.dRemoteDate.Minute.ToString() + @":" +
                Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(),"",amal);

        }

        /// <summary>
        /// Enter or Down in the upper-date box moves focus to the toolbar so LoadButton can be
        /// reached.
        /// </summary>
        private void TTadate_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
            {
                this.ActiveControl = BindingNavigator1;
            }
        }

        /// <summary>
        /// Logs a view action each time the form is shown, then clears it through Reset unless
        /// HasName is set.
        /// </summary>
        private void Frm_AR_Daftar_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()),
            Classfrm.dRemoteDate.Hour.ToString() + @":" +
                Classfrm.dRemoteDate.Minute.ToString() + @":" +
                Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");

            Reset();
			TName.Focus();

		}

		/// <summary>
		/// Clears the filters and grid only when HasName is false. Setting these texts raises the
		/// TextChanged handlers when a value really changes, and those may clear Tags or run
		/// dgshow. The final Dg.DataSource = null leaves the grid empty either way.
		/// </summary>
		public void Reset()
		{
			if (HasName==false)
			{
				TLastName.Focus();
				TAzdate.Text = "";
				TTadate.Text = "";
				TName.Text = "";
				TName.Tag = "";
				TLastName.Text = "";
				TLastName.Tag = "";

				Dg.DataSource = null;
			}
			TName.Focus();
		}

        /// <summary>
        /// Opens the source form for the selected ledger row. Noe 1 to 4 open the Avaledore form.
        /// Noe 5 and 6 look up the calculation behind the row's Id as an IdGabz in
        /// Table_AR_Mohasebe_ZirList. Noe 7 does nothing. Any exception shows the same error
        /// message.
        /// </summary>
        private void AtfButton_Click(object sender, EventArgs e)
        { try
            { if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "1" || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "2" || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "3" || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "4")
                { 
                Classfrm.SForm_main1.AddNewTab(Classfrm.SFrm_AR_Avaledore);
                }
                if (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "5" || Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[8].Value.ToString() == "6")
                {
                        try
                        {
                            // This check uses Dg.CurrentRow directly rather than the
                            // AbsolutePosition - 1 row used by the Noe test above. An empty or "0"
                            // Id shows the message.
                            if (Dg.CurrentRow.Cells[0].Value.ToString()!="" && Dg.CurrentRow.Cells[0].Value.ToString() !="0")
                            { 
                            DataTable Dt = new DataTable();
                            // Returns the IdMohasebe, that calculation's IdAvarez (as Id) and the
                            // Avarez name. Only the first row is used.
                            Dt = ClsFunction.FunQry(false, "select IdMohasebe,(select IdAvarez from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe and code_dy='" + ClsFunction.code_dy + "') as Id,(select Name from Table_AR_M_Avarez where code_dy='" + ClsFunction.code_dy + "' and Id in (select IdAvarez from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe  and code_dy='" + ClsFunction.code_dy + "')) as Name from Table_AR_Mohasebe_ZirList where IdGabz='" + Dg.CurrentRow.Cells[0].Value.ToString() + "' and code_dy='" + ClsFunction.code_dy + "'");
                            if (Dt.Rows.Count > 0)
                            {
                                // ListMohasebe and the tab index are set before AddNewTab and
                                // again after it. Whatever opening the tab does to them is then
                                // replaced before ResetRizMohasebat runs on tab 1.
                                Classfrm.SFrm_AR_Mohasebe.ListMohasebe = Convert.ToInt32(Dt.Rows[0]["IdMohasebe"].ToString().Trim());
                                    Classfrm.SFrm_AR_Mohasebe.noeshow = true;
                                    Classfrm.SFrm_AR_Mohasebe.tab1.SelectedTabIndex = 0;

                                    Classfrm.SForm_main1.AddNewTab(Classfrm.SFrm_AR_Mohasebe);
                                Classfrm.SFrm_AR_Mohasebe.ListMohasebe = Convert.ToInt32(Dt.Rows[0]["IdMohasebe"].ToString().Trim());
                                    Classfrm.SFrm_AR_Mohasebe.TName.Tag = Dt.Rows[0]["Id"].ToString().Trim();
                                    Classfrm.SFrm_AR_Mohasebe.TName.Text = Dt.Rows[0]["Name"].ToString().Trim();
                                    Classfrm.SFrm_AR_Mohasebe.tab1.SelectedTabIndex = 1;
                                    Classfrm.SFrm_AR_Mohasebe.ResetRizMohasebat();

                            }
                            }
                            else
                            {
                            FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                            return;
                            }
                        }
                        catch { 
                            FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        return;
                        }
                    

                }
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                
            }
        }

        /// <summary>
        /// Clears every filter-row cell and the filter condition, resets the form, then cancels the
        /// close and hides it, so the same instance can be shown again later.
        /// </summary>
        private void Frm_AR_Daftar_FormClosing(object sender, FormClosingEventArgs e)
        { try { for (int i = 0; i < Dg.RootTable.Columns.Count; i++) Dg.FilterRow.Cells[i].Value = null; Dg.RootTable.FilterCondition = null; } catch { }
            HasName = false;
            Reset();
            e.Cancel = true;
            this.Hide();

        }

        /// <summary>
        /// Escape closes f1Form_ER_Zamin if it is visible; otherwise it closes this form.
        /// KeyPreview is on, so this runs before the focused control sees the key.
        /// </summary>
        private void Frm_AR_Daftar_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                if (Classfrm.f1Form_ER_Zamin.Visible)
                {
                    Classfrm.f1Form_ER_Zamin.Close();
                }
                else
                { Close();
                    try 
                { 
                if (this.Visible == false) { Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]); Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim()); }
                }catch { }
                }
            }
            }

        /// <summary>
        /// Exports the grid's current contents, as returned by GetDataSetFromJanusGridEx, to an
        /// .xlsx file named after the form title by default. An export error ends the method
        /// silently.
        /// </summary>
        private void ExcelButton_Click(object sender, EventArgs e)
        {
            string address = string.Empty;
            SaveFileDialog saveFileDialog = new SaveFileDialog();
            saveFileDialog.Filter = "Excel files |*.xlsx";
            saveFileDialog.FilterIndex = 2;
            saveFileDialog.RestoreDirectory = true;
            saveFileDialog.FileName = this.Text;

            if (saveFileDialog.ShowDialog() == DialogResult.OK)
            {
                address = saveFileDialog.FileName;
                try
                {
                    string filepath = address;
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), filepath);
                }
                catch (Exception) { return; }
                try
                {
                    DataTable Dt = new DataTable();
                    // The file is opened afterwards only when Table_TanZimat_deh has a row with
                    // ShowExcel = '1'.
                    Dt = ClsFunction.FunQry(false, @" select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (Dt.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(address);
                    }
                }
                catch { }
            }
        }

        /// <summary>
        /// Clearing the last name forgets both Tags and runs dgshow. Every text change still ends
        /// by unbinding the grid, so results appear only after LoadButton is pressed.
        /// </summary>
        private void TLastName_TextChanged(object sender, EventArgs e)
        {
			if (TLastName.Text.Trim()=="")
            {
				TLastName.Tag = "";
				TName.Tag = "";
                dgshow();
            }

            Dg.DataSource = null;
		}

        /// <summary>
        /// Runs both when the form is shown and when it is hidden.
        /// </summary>
        private void Frm_AR_Daftar_VisibleChanged(object sender, EventArgs e)
        {
			TLastName.Focus();
        }

        /// <summary>
        /// For the total row, copies cell 6 of the last data row as an Int64 instead of adding up
        /// the column. Failures, such as an empty grid, are ignored.
        /// </summary>
        private void Dg_FormattingRow(object sender, Janus.Windows.GridEX.RowLoadEventArgs e)
        {
            try { if (e.Row.RowType == Janus.Windows.GridEX.RowType.TotalRow) e.Row.Cells[6].Value = Convert.ToInt64(Dg.GetRow(Dg.RowCount - 1).Cells[6].Value.ToString()); } catch { }
        }

        private void BindingNavigator1_RefreshItems(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Same handling as TLastName_TextChanged: an empty name clears both Tags and runs dgshow,
        /// and the grid is then unbound.
        /// </summary>
        private void TName_TextChanged(object sender, EventArgs e)
        {
            if (TName.Text.Trim() == "")
            {
                TLastName.Tag = "";
                TName.Tag = "";
                dgshow();
            }

            Dg.DataSource = null;

        }

        /// <summary>
        /// Changing a date bound unbinds the grid so stale results are not shown; LoadButton
        /// reloads with the new range.
        /// </summary>
        private void TAzdate_TextChanged(object sender, EventArgs e)
        {
            Dg.DataSource = null;
        }

        /// <summary>
        /// Same as for the lower bound: the grid stays empty until LoadButton is pressed.
        /// </summary>
        private void TTadate_TextChanged(object sender, EventArgs e)
        {
            Dg.DataSource = null;
        }

        /// <summary>
        /// Disposes the designer's component container, which owns the context menu, the tab item
        /// and the binding navigator.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the controls and connects every handler above. It loads the grid columns from the
        /// Dg_DesignTimeLayout.LayoutString resource, which fixes the cell indexes that UpdateRow,
        /// AtfButton_Click and Dg_FormattingRow rely on. It also disables TName and turns on
        /// KeyPreview.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Daftar));
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.ToolStripSeparator6 = new System.Windows.Forms.ToolStripSeparator();
            this.AtfButton = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.tabControl2 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.TAzdate = new fensaro.TextboxX_chekadAll();
            this.TName = new fensaro.TextboxX_chekadAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.TTadate = new fensaro.TextboxX_chekadAll();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.TLastName = new fensaro.TextboxX_chekadAll();
            this.tabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.LoadButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.ExcelButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            this.ContextMenuStrip1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).BeginInit();
            this.tabControl2.SuspendLayout();
            this.tabControlPanel3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.tabControl2);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1004, 611);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 4;
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.ContextMenuStrip = this.ContextMenuStrip1;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.Location = new System.Drawing.Point(0, 25);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(1004, 511);
            this.Dg.TabIndex = 175;
            this.Dg.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            this.Dg.CellEdited += new Janus.Windows.GridEX.ColumnActionEventHandler(this.Dg_CellEdited);
            this.Dg.FormattingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.Dg_FormattingRow);
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.ToolStripSeparator6,
            this.AtfButton,
            this.toolStripSeparator1});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional;
            this.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ContextMenuStrip1.Size = new System.Drawing.Size(139, 38);
            // 
            // ToolStripSeparator6
            // 
            this.ToolStripSeparator6.Name = "ToolStripSeparator6";
            this.ToolStripSeparator6.Size = new System.Drawing.Size(135, 6);
            // 
            // AtfButton
            // 
            this.AtfButton.Image = ((System.Drawing.Image)(resources.GetObject("AtfButton.Image")));
            this.AtfButton.Name = "AtfButton";
            this.AtfButton.Size = new System.Drawing.Size(138, 22);
            this.AtfButton.Text = "نمایش عطف";
            this.AtfButton.Click += new System.EventHandler(this.AtfButton_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(135, 6);
            // 
            // tabControl2
            // 
            this.tabControl2.BackColor = System.Drawing.Color.Transparent;
            this.tabControl2.CanReorderTabs = true;
            this.tabControl2.Controls.Add(this.tabControlPanel3);
            this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl2.Location = new System.Drawing.Point(0, 536);
            this.tabControl2.Name = "tabControl2";
            this.tabControl2.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl2.SelectedTabIndex = 0;
            this.tabControl2.Size = new System.Drawing.Size(1004, 75);
            this.tabControl2.TabIndex = 198;
            this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl2.Tabs.Add(this.tabItem3);
            this.tabControl2.TabsVisible = false;
            this.tabControl2.Text = "tabControl2";
            // 
            // tabControlPanel3
            // 
            this.tabControlPanel3.Controls.Add(this.labelX3);
            this.tabControlPanel3.Controls.Add(this.TAzdate);
            this.tabControlPanel3.Controls.Add(this.TName);
            this.tabControlPanel3.Controls.Add(this.labelX5);
            this.tabControlPanel3.Controls.Add(this.TTadate);
            this.tabControlPanel3.Controls.Add(this.LabelX1);
            this.tabControlPanel3.Controls.Add(this.TLastName);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1004, 49);
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel3.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 1;
            this.tabControlPanel3.TabItem = this.tabItem3;
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(811, 27);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(33, 15);
            this.labelX3.TabIndex = 211;
            this.labelX3.Text = "از تاریخ";
            // 
            // TAzdate
            // 
            this.TAzdate.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAzdate.BackColor = System.Drawing.Color.White;
            this.TAzdate.Border.Class = "TextBoxBorder";
            this.TAzdate.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TAzdate.Location = new System.Drawing.Point(667, 26);
            this.TAzdate.MaxLength = 10;
            this.TAzdate.Name = "TAzdate";
            this.TAzdate.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TAzdate.Size = new System.Drawing.Size(123, 20);
            this.TAzdate.TabIndex = 2;
            this.TAzdate.TypeAll = fensaro.TypeAll.Tarikh;
            this.TAzdate.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAzdate.TextChanged += new System.EventHandler(this.TAzdate_TextChanged);
            // 
            // TName
            // 
            this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TName.BackColor = System.Drawing.Color.White;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.Enabled = false;
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TName.Location = new System.Drawing.Point(160, 0);
            this.TName.MaxLength = 150;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TName.Size = new System.Drawing.Size(316, 20);
            this.TName.TabIndex = 209;
            this.TName.TypeAll = fensaro.TypeAll.Matn;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TName.TextChanged += new System.EventHandler(this.TName_TextChanged);
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(275, 27);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(32, 15);
            this.labelX5.TabIndex = 208;
            this.labelX5.Text = "تا تاریخ";
            // 
            // TTadate
            // 
            this.TTadate.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TTadate.BackColor = System.Drawing.Color.White;
            this.TTadate.Border.Class = "TextBoxBorder";
            this.TTadate.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TTadate.Location = new System.Drawing.Point(160, 26);
            this.TTadate.MaxLength = 10;
            this.TTadate.Name = "TTadate";
            this.TTadate.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TTadate.Size = new System.Drawing.Size(109, 20);
            this.TTadate.TabIndex = 3;
            this.TTadate.TypeAll = fensaro.TypeAll.Tarikh;
            this.TTadate.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TTadate.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TTadate_KeyDown);
            this.TTadate.TextChanged += new System.EventHandler(this.TTadate_TextChanged);
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(796, 1);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(48, 15);
            this.LabelX1.TabIndex = 204;
            this.LabelX1.Text = "نام شخص";
            // 
            // TLastName
            // 
            this.TLastName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TLastName.BackColor = System.Drawing.Color.White;
            this.TLastName.Border.Class = "TextBoxBorder";
            this.TLastName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TLastName.Location = new System.Drawing.Point(473, 0);
            this.TLastName.MaxLength = 150;
            this.TLastName.Name = "TLastName";
            this.TLastName.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TLastName.Size = new System.Drawing.Size(317, 20);
            this.TLastName.TabIndex = 1;
            this.TLastName.TypeAll = fensaro.TypeAll.Matn;
            this.TLastName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TLastName.WatermarkText = "انتخاب با F1";
            this.TLastName.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyDown);
            this.TLastName.Leave += new System.EventHandler(this.TLastName_Leave);
            this.TLastName.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyUp);
            this.TLastName.TextChanged += new System.EventHandler(this.TLastName_TextChanged);
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "انتخاب شخص";
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.LoadButton,
            this.PrintToolStripButton,
            this.ExcelButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(1004, 25);
            this.BindingNavigator1.TabIndex = 4;
            this.BindingNavigator1.Text = "BindingNavigator1";
            this.BindingNavigator1.RefreshItems += new System.EventHandler(this.BindingNavigator1_RefreshItems);
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // LoadButton
            // 
            this.LoadButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.LoadButton.Image = ((System.Drawing.Image)(resources.GetObject("LoadButton.Image")));
            this.LoadButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.LoadButton.Name = "LoadButton";
            this.LoadButton.Size = new System.Drawing.Size(23, 22);
            this.LoadButton.Text = "بارگذاری";
            this.LoadButton.Click += new System.EventHandler(this.LoadButton_Click);
            // 
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
            this.PrintToolStripButton.Visible = false;
            // 
            // ExcelButton
            // 
            this.ExcelButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ExcelButton.Image = Properties.Resources.Export_Excel32;
            this.ExcelButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ExcelButton.Name = "ExcelButton";
            this.ExcelButton.Size = new System.Drawing.Size(23, 22);
            this.ExcelButton.Text = "ارسال به ایکسل";
            this.ExcelButton.Click += new System.EventHandler(this.ExcelButton_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // HelpToolStripButton
            // 
            this.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.HelpToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("HelpToolStripButton.Image")));
            this.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.HelpToolStripButton.Name = "HelpToolStripButton";
            this.HelpToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // Frm_AR_Daftar
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1004, 611);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Frm_AR_Daftar";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "دفتر حساب";
            this.Shown += new System.EventHandler(this.Frm_AR_Daftar_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_AR_Daftar_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_Daftar_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_Daftar_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            this.ContextMenuStrip1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
            this.tabControl2.ResumeLayout(false);
            this.tabControlPanel3.ResumeLayout(false);
            this.tabControlPanel3.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.ResumeLayout(false);
        }
    }
}
