/*
 * Shows a fixed-size dialog that lists Id and Name rows from Table_AR_M_Avarez in the grid Dg and
 * passes the chosen row back to the form that opened it. The caller sets the public formtype
 * before showing the dialog. On Shown, DgShow picks a query by formtype, limits it to the current
 * ClsFunction.code_dy and binds the result. select writes the current row's Name and Id into a
 * control on Classfrm.SFrm_AR_Mohasebe, Classfrm.SFrm_AR_MohasebeFardi or
 * Classfrm.SFrm_AR_Avaledore, depending on formtype, and then closes the dialog. F12, Enter,
 * double-click and the apply button all call select, while F2 and the new button open
 * Classfrm.F1Frm_AR_M_Avarez.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
namespace Bravara
{
	public class Frm_AR_M_Avarez_F1 : Form
	{
		/// <summary>
		/// Chooses both the query in DgShow and the target in select. The values handled are 1, 2,
		/// 3, 4 and 91. With any other value DgShow binds an empty table and select only closes the
		/// dialog.
		/// </summary>
		public int formtype;

		internal DevComponents.DotNetBar.PanelEx PanelEx1;

		internal Janus.Windows.GridEX.GridEX Dg;

		internal BindingNavigator BindingNavigator1;

		internal ToolStripSeparator BindingNavigatorSeparator;

		internal ToolStripButton ApplyButton;

		internal ToolStripButton NewButton;

		internal ToolStripSeparator BindingNavigatorSeparator1;

		internal ToolStripButton HelpToolStripButton;

		internal ToolStripSeparator toolStripSeparator;

		///
		/// Required designer variable.
		/// 
		private IContainer components = null;

		internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;

		public Frm_AR_M_Avarez_F1()
		{
			//This call is required by the Windows Form Designer.
			InitializeComponent();
		}

		/// <summary>
		/// Loading here rather than in the constructor lets the caller set formtype between
		/// creating the form and showing it.
		/// </summary>
		private void form_AR_M_Avarez_F1_Shown(object sender, EventArgs e)
		{
			DgShow();
		}

		public void DgShow()
		{
			// When code_dy starts with "04", a fixed set of names is marked inactive in the stored
			// table before reading, and whereActive then limits every query to Active rows.
			// Substring(0, 2) runs outside the try, so a code_dy shorter than two characters
			// throws to the caller.
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
				ClsFunction.FunQry(false, "update Table_AR_M_Avarez set Active='0' where (Name=N'عوارض صدور پروانه ساختمانی المثنی' or Name=N'عوارض ایجاد درب اضافی' or Name=N'عوارض الحاق به محدوده روستا' or Name=N'عوارض تغییر کاربری اراضی' or Name=N'عوارض فعالیت های فصلی و دائم' or Name=N'عوارض سطح روستا' or Name=N'جریمه تخلیه نخاله' or Name=N'عوارض خدمات مدیریت پسماندها غیر مسکونی' or Name=N'پلاک کوبی مسکونی' or Name=N'پلاک کوبی غیر مسکونی' or Name=N'عوارض اخذ مجوز تاکسی تلفنی' or Name=N'خدمات تصاویر دوربین های مداربسته' or Name=N'عوارض بازدید و کارشناسی خارج از حریم طرح هادی'  or Name=N'عوارض توسعه فضای سبز') ");
			string whereActive = "";
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				// The trailing "and" joins onto the next condition, so each query must put a
				// condition right after whereActive.
				whereActive = "  Active='true'   and ";
			}

			DataTable dt = new DataTable();
			try
			{
				// Excludes a long list of names, passed through toPersianSQL, and keeps only rows
				// with Khosusiat='1'.
				if (formtype == 1)
				{
					dt = ClsFunction.FunQry(false,
						" select Id,Name from Table_AR_M_Avarez where " + whereActive +
						ClsFunction.toPersianSQL(
							"  Name<>N'عوارض حصار کشی و دیوار کشی'  and   Name<>N'عوارض صدور پروانه ساختمان'  and   Name<>N'عوارض تاخیر در تمدید پروانه'  and   Name<>N'عوارض تجدید پروانه'  and   Name<>N'عوارض صدور پروانه ساختمانی المثنی'  and   Name<>N'عوارض ایجاد درب اضافی'  and   Name<>N'عوارض الحاق به محدوده روستا'  and   Name<>N'عوارض تغییر کاربری اراضی'  and   Name<>N'عوارض فعالیت و حرفه'  and   Name<>N'عوارض فعالیت های فصلی و دائم'  and   Name<>N'عوارض تابلوهای تبلیغاتی' and Name<>N'عوارض تابلوهای تبلیغاتی' and   Name<>N'عوارض قطع درختان معابر روستا'  and   Name<>N'عوارض سطح روستا'  and   Name<>N'حفاری و انشعاب'  and   Name<>N'کرایه ماشین آلات'  and   Name<>N'جریمه تخلیه نخاله'  and   Name<>N'عوارض قطع درختان معابر روستا'  and   Name<>N'عوارض تفکیک عرصه'  and  Name<>N'حفاری و انشعاب'  and  Name<>N'عوارض توسعه فضای سبز' and  Name<>N'عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی'  and   Name<>N'عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی' and   Name<>N'عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)' and   Name<>N'عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )' and   Name<>N'عوارض چشمه های معدنی' and   Name<>N'بهای خدمات ایمنی و آتش نشانی' and   Name<>N'بهای خدمات استفاده از پارکینگ های عمومی' and   Name<>N'بهای خدمات مهاجرین و اتباع خارجی' and   Name<>N'بهای خدمات استفاده از مراکز رفاهی ، تفریحی ، فرهنگی ، ورزشی ، اجتمائی و خدماتی' and   Name<>N'عوارض کارشناسی فردی'") +
						"and Name<>N'عوارض تابلوهای تبلیغاتی' and   code_dy='" + ClsFunction.code_dy +
						"' and Khosusiat='1'  order by Id");
				}
				// Unlike case 1, this case has no Khosusiat filter and keeps only rows with Id
				// below 39.
				if (formtype == 91)
				{
					dt = ClsFunction.FunQry(false,
							@" select Id,Name from Table_AR_M_Avarez where " + whereActive +
							ClsFunction.toPersianSQL(@" Name<>N'عوارض بازدید و کارشناسی خارج از حریم طرح هادی' and  Name<>N'عوارض توسعه فضای سبز'  and  Name<>N'عوارض کارشناسی' and Name<>N'عوارض خدمات مدیریت پسماندها مسکونی'   and  Name<>N'عوارض خدمات مدیریت پسماندها غیر مسکونی' and Name<>N'عوارض خدمات مدیریت پسماندها مسکونی' and Name<>N'عوارض خدمات مدیریت پسماندها غیر مسکونی' and  Name<>N'پلاک کوبی مسکونی'  and  Name<>N'پلاک کوبی غیر مسکونی'  and  Name<>N'عوارض اخذ مجوز تاکسی تلفنی'  and  Name<>N'خدمات تصاویر دوربین های مداربسته'  and  Name<>N'بهای خدمات گورستان'") +@" and  Name<>'عوارض خدمات مدیریت پسماندها مسکونی' and  Name<>N'عوارض خدمات مدیریت پسماندها غیر مسکونی' and Id <39 and code_dy='" + ClsFunction.code_dy + @"'  order by Id");
				}
				// Matches the text typed in TName on SFrm_AR_Mohasebe. Single quotes are doubled,
				// so "O'N" becomes "O''N" and stays inside the LIKE literal.
				if (formtype == 2)
					dt = ClsFunction.FunQry(false,
						" select Id,Name from Table_AR_M_Avarez where " + whereActive + " Name like N'%" +
						ClsFunction.toPersianSQL(Classfrm.SFrm_AR_Mohasebe.TName.Text.Trim()).Replace("'", "''") +
						"%' and  code_dy='" + ClsFunction.code_dy + "' and Khosusiat='1' order by Id");
				// Lists every row for code_dy that has Khosusiat='1', with no name filter.
				if (formtype == 3)
					dt = ClsFunction.FunQry(false,
						" select Id,Name from Table_AR_M_Avarez where " + whereActive + "  code_dy='" +
						ClsFunction.code_dy + "' and Khosusiat='1' order by Id");
				// Uses column 3 of the Avaledore grid's current row as the LIKE pattern, reading
				// that row through AbsolutePosition - 1.
				if (formtype == 4)
					dt =
						ClsFunction.FunQry(false,
							" select Id,Name from Table_AR_M_Avarez where " + whereActive + "  code_dy='" +
							ClsFunction.code_dy + "' and Khosusiat='1'and Name like N'%" +
							ClsFunction.toPersianSQL(
								Classfrm.SFrm_AR_Avaledore.Dg.GetRow(Classfrm.SFrm_AR_Avaledore.Dg.CurrentRow.AbsolutePosition - 1)
									.Cells[3].Value.ToString()).Replace("'", "''") + "%' order by Id");
				try
				{
					Dg.DataSource = null;
				}
				catch
				{
				}
				Dg.DataSource = dt;
				// Dg_KeyDown treats Row -2 as the starting position, so the first Enter moves to
				// row 0 instead of selecting.
				Dg.Row = -2;
				Dg.CurrentColumn = Dg.RootTable.Columns[1];
				// The list is for picking only, so cells cannot be edited.
				Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
				try
				{
					// Clearing the filter cells and the filter condition shows every loaded row.
					// The same reset runs when the form closes, so a reopened dialog starts
					// unfiltered.
					for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
						Dg.FilterRow.Cells[i].Value = null;
					Dg.RootTable.FilterCondition = null;
				}
				catch
				{
				}
			}
			catch
			{
			}
		}

		/// <summary>
		/// Copies Name from cell 1 and Id from cell 0 of the current row. Close sits inside the
		/// try, so the dialog stays open if any step throws.
		/// </summary>
		public void select()
		{
			try
			{
				if (formtype == 1 || formtype == 2)
				{
					Classfrm.SFrm_AR_Mohasebe.TName.Text = Dg.CurrentRow.Cells[1].Value.ToString();
					Classfrm.SFrm_AR_Mohasebe.TName.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
				}
				if (formtype == 91)
				{

					Classfrm.SFrm_AR_MohasebeFardi.TAvarez.Text = Dg.CurrentRow.Cells[1].Value.ToString();
					Classfrm.SFrm_AR_MohasebeFardi.TAvarez.Tag = Dg.CurrentRow.Cells[0].Value.ToString();
				}
				// Besides setting columns 3 and 10 of the Avaledore grid, this stores the chosen
				// Id in the Avarez column of the Table_AR_Avaledore row whose Id matches that
				// grid's current row, limited to code_dy.
				if (formtype == 3 || formtype == 4)
				{
					Classfrm.SFrm_AR_Avaledore.Dg.SetValue(3, Dg.CurrentRow.Cells[1].Value.ToString());
					Classfrm.SFrm_AR_Avaledore.Dg.SetValue(10, Dg.CurrentRow.Cells[0].Value.ToString());
					ClsFunction.FunQry(false,
						"update Table_AR_Avaledore set Avarez='" + Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") +
						"' where Id='" +
						Classfrm.SFrm_AR_Avaledore.Dg.GetRow(Classfrm.SFrm_AR_Avaledore.Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value.ToString().Replace("'", "''") +
						"' and code_dy='" + ClsFunction.code_dy + "'");
				}

				Close();
			}
			catch
			{
			}
		}

		/// <summary>
		/// Opens the shared F1Frm_AR_M_Avarez instance modally. This dialog's list is not reloaded
		/// afterwards.
		/// </summary>
		public void New()
		{
			Classfrm.F1Frm_AR_M_Avarez.FormBorderStyle = FormBorderStyle.FixedSingle;
			Classfrm.F1Frm_AR_M_Avarez.ShowDialog();
		}

		/// <summary>
		/// KeyPreview is on, so these keys reach the form even while the grid has focus.
		/// </summary>
		private void form_AR_M_Avarez_F1_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F12)
				select();
			if (e.KeyCode == Keys.Escape)
			{
				Close();
			}
			if (e.KeyCode == Keys.F2)
			{
				New();
			}
		}

		private void Dg_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.Enter)
			{
				// Enter on row -2 only moves to the first data row. Enter on a data row selects it
				// and marks the key handled, so the grid's own MoveToNewRecord behaviour does not
				// also run.
				if (Dg.Row == -2)
					Dg.MoveTo(0);
				else
				{
					select();
					e.Handled = true;
				}
			}
		}

		private void form_AR_M_Avarez_F1_FormClosing(object sender, FormClosingEventArgs e)
		{
			try
			{
				for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
					Dg.FilterRow.Cells[i].Value = null;
				Dg.RootTable.FilterCondition = null;
			}
			catch
			{
			}
		}

		private void Dg_DoubleClick(object sender, EventArgs e)
		{
			select();
		}

		private void ApplyButton_Click(object sender, EventArgs e)
		{
			select();
		}

		private void NewButton_Click(object sender, EventArgs e)
		{
			New();
		}

		///
		/// Clean up any resources being used.
		/// 
		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// The grid layout and button images are loaded from the form's resources. Equal minimum
		/// and maximum sizes keep the window at 383 by 650.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_M_Avarez_F1));
			this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
			this.Dg = new Janus.Windows.GridEX.GridEX();
			this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
			this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
			this.ApplyButton = new System.Windows.Forms.ToolStripButton();
			this.NewButton = new System.Windows.Forms.ToolStripButton();
			this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
			this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
			this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
			this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
			this.PanelEx1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
			this.BindingNavigator1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
			this.SuspendLayout();
			// 
			// PanelEx1
			// 
			this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
			this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.PanelEx1.Controls.Add(this.Dg);
			this.PanelEx1.Controls.Add(this.BindingNavigator1);
			this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.PanelEx1.Location = new System.Drawing.Point(0, 0);
			this.PanelEx1.Name = "PanelEx1";
			this.PanelEx1.Size = new System.Drawing.Size(375, 616);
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
			Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
			this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
			this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
			this.Dg.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNewRecord;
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
			this.Dg.Size = new System.Drawing.Size(375, 591);
			this.Dg.TabIndex = 177;
			this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
			this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
			this.Dg.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyDown);
			// 
			// BindingNavigator1
			// 
			this.BindingNavigator1.AddNewItem = null;
			this.BindingNavigator1.CountItem = null;
			this.BindingNavigator1.DeleteItem = null;
			this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
			this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.ApplyButton,
            this.NewButton,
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
			this.BindingNavigator1.Size = new System.Drawing.Size(375, 25);
			this.BindingNavigator1.TabIndex = 34;
			this.BindingNavigator1.Text = "BindingNavigator1";
			// 
			// BindingNavigatorSeparator
			// 
			this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
			this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
			// 
			// ApplyButton
			// 
			this.ApplyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.ApplyButton.Image = ((System.Drawing.Image)(resources.GetObject("ApplyButton.Image")));
			this.ApplyButton.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.ApplyButton.Name = "ApplyButton";
			this.ApplyButton.Size = new System.Drawing.Size(23, 22);
			this.ApplyButton.Text = "انتخاب - F12";
			this.ApplyButton.Click += new System.EventHandler(this.ApplyButton_Click);
			// 
			// NewButton
			// 
			this.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.NewButton.Image = ((System.Drawing.Image)(resources.GetObject("NewButton.Image")));
			this.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.NewButton.Name = "NewButton";
			this.NewButton.Size = new System.Drawing.Size(23, 22);
			this.NewButton.Text = "&جدید - F2";
			this.NewButton.Click += new System.EventHandler(this.NewButton_Click);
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
			// OfficeFormAdorner1
			// 
			this.OfficeFormAdorner1.DocumentName = "                               انتخاب عوارض                           ";
			this.OfficeFormAdorner1.Form = this;
			this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.VistaGlass;
			this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
			// 
			// Frm_AR_M_Avarez_F1
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(375, 616);
			this.Controls.Add(this.PanelEx1);
			this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.KeyPreview = true;
			this.MaximizeBox = false;
			this.MaximumSize = new System.Drawing.Size(383, 650);
			this.MinimizeBox = false;
			this.MinimumSize = new System.Drawing.Size(383, 650);
			this.Name = "Frm_AR_M_Avarez_F1";
			this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.ShowIcon = false;
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "انتخاب عوارض";
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.form_AR_M_Avarez_F1_FormClosing);
			this.Shown += new System.EventHandler(this.form_AR_M_Avarez_F1_Shown);
			this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.form_AR_M_Avarez_F1_KeyDown);
			this.PanelEx1.ResumeLayout(false);
			this.PanelEx1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
			this.BindingNavigator1.ResumeLayout(false);
			this.BindingNavigator1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
			this.ResumeLayout(false);

		}
	}
}
