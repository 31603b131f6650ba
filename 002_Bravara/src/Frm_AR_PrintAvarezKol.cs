/*
 * Shows a dialog listing charges that still have an unpaid balance and lets the user print a
 * combined slip for the rows they tick. When the form is shown, DgShow runs one SQL query over two
 * charge tables for the current code_dy, subtracts the payments recorded for each charge, and
 * binds the result to a read-only grid. ChSal, when set before showing, limits both halves of the
 * query to one year. The print button only goes ahead once at least one row has its selection cell
 * checked.
 */
using System;
using Fensaro;
using System.Data;
using System.Windows.Forms;
namespace Bravara
{public class Frm_AR_PrintAvarezKol : System.Windows.Forms.Form
     {
     #region VarDeclaration
           System.ComponentModel.IContainer components=null;
           public string IdSh="";
           public string Idkh="";
           public DevComponents.DotNetBar.TabControl tab1;
           private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
           internal Janus.Windows.GridEX.GridEX Dg;
           private DevComponents.DotNetBar.TabItem tabItem1;
           internal System.Windows.Forms.BindingNavigator BindingNavigator1;
           internal DevComponents.DotNetBar.PanelEx PanelEx1;
           internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
           internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
           /// <summary>
           /// Read only by DgShow, so it must be set before the form is shown for the year filter
           /// to apply.
           /// </summary>
           public bool ChSal=false;
        #endregion
        #region IsDisposeObject
            /// <summary>
            /// The designer components held in components are released first, then the base form.
            /// </summary>
            protected override void Dispose( bool disposing )
            {if( disposing && (components != null) )
             components.Dispose();
             base.Dispose( disposing );}
            #endregion
        #region InitializeComponent
            /// <summary>
            /// The grid's columns come from the layout string stored in resources, so grid column
            /// indexes are set there rather than by the query's column order.
            /// </summary>
            private void InitializeComponent()
            {
              components = new System.ComponentModel.Container();
              Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout=new Janus.Windows.GridEX.GridEXLayout();
              System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_PrintAvarezKol));
              this.tab1 = new DevComponents.DotNetBar.TabControl();
              this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
              this.Dg = new Janus.Windows.GridEX.GridEX();
              this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
              this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
              this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
              this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
              this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
              ((System.ComponentModel.ISupportInitialize)(this.tab1)).BeginInit();
              this.tab1.SuspendLayout();
              this.tabControlPanel1.SuspendLayout();
              ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
              ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
              this.BindingNavigator1.SuspendLayout();
              this.PanelEx1.SuspendLayout();
              ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
              this.SuspendLayout();
              this.tab1.BackColor = System.Drawing.Color.Transparent;
              this.tab1.CanReorderTabs = false;
              this.tab1.Controls.Add(this.tabControlPanel1);
              this.tab1.Dock = System.Windows.Forms.DockStyle.Fill;
              this.tab1.Location = new System.Drawing.Point(0, 25);
              this.tab1.Name = "tab1";
              this.tab1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
              this.tab1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
              this.tab1.SelectedTabIndex = 0;
              this.tab1.Size = new System.Drawing.Size(1028, 415);
              this.tab1.TabIndex = 185;
              this.tab1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
              this.tab1.Tabs.Add(this.tabItem1);
              this.tab1.Text = "مشخصات مکان خصوصی";
              // 
              // tabControlPanel1
              // 
              this.tabControlPanel1.Controls.Add(this.Dg);
              this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
              this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
              this.tabControlPanel1.Name = "tabControlPanel1";
              this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
              this.tabControlPanel1.Size = new System.Drawing.Size(1028, 389);
              this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
              this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
              this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
              this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
              this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
              this.tabControlPanel1.Style.GradientAngle = 90;
              this.tabControlPanel1.TabIndex = 1;
              this.tabControlPanel1.TabItem = this.tabItem1;
              // 
              // Dg
              // 
              this.Dg.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
              this.Dg.AlternatingColors = true;
              this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
              Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
              this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
              this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
              this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
              this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
              this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
              this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
              this.Dg.GroupByBoxVisible = false;
              this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
              this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
              this.Dg.Location = new System.Drawing.Point(1, 1);
              this.Dg.Name = "Dg";
              this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
              this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
              this.Dg.ScrollBarWidth = 17;
              this.Dg.Size = new System.Drawing.Size(1026, 387);
              this.Dg.TabIndex = 192;
              this.Dg.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed;
              this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
              // 
              // tabItem1
              // 
              this.tabItem1.AttachedControl = this.tabControlPanel1;
              this.tabItem1.Name = "tabItem1";
              this.tabItem1.Text = "لیست عوارض";
              this.tabItem1.Visible = false;
              // 
              // BindingNavigator1
              // 
              this.BindingNavigator1.AddNewItem = null;
              this.BindingNavigator1.CountItem = null;
              this.BindingNavigator1.DeleteItem = null;
              this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
              this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                                                                                            this.PrintToolStripButton});
              this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
              this.BindingNavigator1.MoveFirstItem = null;
              this.BindingNavigator1.MoveLastItem = null;
              this.BindingNavigator1.MoveNextItem = null;
              this.BindingNavigator1.MovePreviousItem = null;
              this.BindingNavigator1.Name = "BindingNavigator1";
              this.BindingNavigator1.PositionItem = null;
              this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
              this.BindingNavigator1.Size = new System.Drawing.Size(1028, 25);
              this.BindingNavigator1.TabIndex = 34;
              this.BindingNavigator1.Text = "BindingNavigator1";
              // 
              // PrintToolStripButton
              // 
              this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
              this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
              this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
              this.PrintToolStripButton.Name = "PrintToolStripButton";
              this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
              this.PrintToolStripButton.Text = "&چاپ - F6";
              this.PrintToolStripButton.Click += new System.EventHandler(this.PrintToolStripButton_Click);
              // 
              // PanelEx1
              // 
              this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
              this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
              this.PanelEx1.Controls.Add(this.tab1);
              this.PanelEx1.Controls.Add(this.BindingNavigator1);
              this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
              this.PanelEx1.Location = new System.Drawing.Point(0, 0);
              this.PanelEx1.Name = "PanelEx1";
              this.PanelEx1.Size = new System.Drawing.Size(1028, 440);
              this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
              this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground;
              this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2;
              this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
              this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder;
              this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
              this.PanelEx1.Style.GradientAngle = 90;
              this.PanelEx1.TabIndex = 3;
              // 
              // OfficeFormAdorner1
              // 
              this.OfficeFormAdorner1.DocumentName = "                                                                      چاپ فیش تجمیعی ";
              this.OfficeFormAdorner1.Form = this;
              this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue;
              this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
              // 
              // Frm_AR_PrintAvarezKol
              // 
              this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
              this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
              this.ClientSize = new System.Drawing.Size(1028, 440);
              this.Controls.Add(this.PanelEx1);
              this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
              this.Name = "Frm_AR_PrintAvarezKol";
              this.RightToLeftLayout = true;
              this.ShowIcon = false;
              this.ShowInTaskbar = false;
              this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
              this.Text = "چاپ فیش تجمیعی";
              this.Shown += new System.EventHandler(this.form_AR_PrintAvarez_Shown);
              ((System.ComponentModel.ISupportInitialize)(this.tab1)).EndInit();
              this.tab1.ResumeLayout(false);
              this.tabControlPanel1.ResumeLayout(false);
              ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
              ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
              this.BindingNavigator1.ResumeLayout(false);
              this.BindingNavigator1.PerformLayout();
              this.PanelEx1.ResumeLayout(false);
              this.PanelEx1.PerformLayout();
              ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
              this.ResumeLayout(false);
    
            }
        #endregion

        public Frm_AR_PrintAvarezKol()
        {InitializeComponent();}
        /// <summary>
        /// Loading on Shown rather than in the constructor lets callers set ChSal first.
        /// </summary>
        private void form_AR_PrintAvarez_Shown(object sender, System.EventArgs e)
        {DgShow();}
        #region FillDg
            public void DgShow()
            {string wh="",wh2="";
             // Both bounds use the first four characters of date_roze; for "1402/05/10" the range
             // becomes '1402/01/01' to '1402/12/30', built as text.
             if(ChSal)
             {
                 wh=" and  DateAvarez>='"+Fensaro.set_data.date_roze.Substring(0,4)+"/01/01'" +" and  DateAvarez<='"+Fensaro.set_data.date_roze.Substring(0,4)+"/12/30'" +" ";
                 wh2=" and  TDate2>='"+Fensaro.set_data.date_roze.Substring(0,4)+"/01/01'" +" and  TDate2<='"+Fensaro.set_data.date_roze.Substring(0,4)+"/12/30'" +" ";
             }
             String whereActive="";
             // The Active filter is added to the charge-name lookup only when code_dy starts with
             // "04".
             if(ClsFunction.code_dy.Substring(0,2)=="04")
                 whereActive="  Active='true'   and ";
             else
                 whereActive="";
             DataTable DTable=new DataTable();
             // In the first half, remaining equals Mab minus payments and Mabkol also subtracts
             // Takhpiph; Mab 1000, Takhpiph 100, payments 300 give 700 and 600. Rows are kept only
             // while Mab minus Takhpiph exceeds payments. The second half applies the same test to
             // TMabkol2, requires an active charge type, and adds MohatPay. Entekhab starts false
             // on every row, and UNION drops identical rows.
             DTable=ClsFunction.FunQry(false,"select NameShaksh,(select CodeMelli from Table_ER_Khanevar_Afrad where Id=a.IdShaksh and CodeKhanevar=a.CodeKhanevar and code_dy='"+ClsFunction.code_dy+"'"+") as Code_Meli, Avarez, " +
                 "(select Name from Table_AR_M_Avarez where Id=a.Avarez "+" and code_dy='"+ClsFunction.code_dy+"'"+") as NameAvarez,"+
                 "(Mab-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy "+")) as TMabAvarez2, DateAvarez as TDate2,cast(0 as bit)as Entekhab,Takhpiph as Takhfif,"+
                 "((Mab-Takhpiph)-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy "+")) as Mabkol, '' as TdateP"+
                 "  from Table_AR_MohasebeFardi as a where  " +
                 "  ((Mab-Takhpiph) >(select isnull(sum(Mablagh),0)    from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy "+")) " +
                 " and code_dy='"+ClsFunction.code_dy+"'"+
                 " " + wh +
                 "union " +
                 "select TNameShakhash2 as NameShaksh, (select CodeMelli from Table_ER_Khanevar_Afrad where Id=a.IdShaksh and CodeKhanevar=a.CodeKhanevar and code_dy='"+ClsFunction.code_dy+"'"+") as Code_Meli,Avarez, " +
                 " (select Name from Table_AR_M_Avarez where "+whereActive+ClsFunction.toPersianSQL("Name<>N'عوارض بازدید و کارشناسی خارج از حریم طرح هادی' and  Name<>N'عوارض توسعه فضای سبز'  and  Name<>N'عوارض کارشناسی' and  Name<>N'عوارض خدمات مدیریت پسماندها مسکونی'  and  Name<>N'عوارض خدمات مدیریت پسماندها غیر مسکونی'  and  Name<>N'پلاک کوبی مسکونی'  and  Name<>N'پلاک کوبی غیر مسکونی'  and  Name<>N'عوارض اخذ مجوز تاکسی تلفنی'  and  Name<>N'خدمات تصاویر دوربین های مداربسته'  and  Name<>N'بهای خدمات گورستان'")+
                 " and  Name<>'عوارض خدمات مدیریت پسماندها مسکونی' and  Name<>N'عوارض خدمات مدیریت پسماندها غیر مسکونی'  and code_dy='"+ClsFunction.code_dy+"'"+" and Id=a.Avarez "+" ) as NameAvarez, (TMabAvarez2-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy "+")) as TMabAvarez2,TDate2,cast(0 as bit)as Entekhab, TMT2 as Takhfif,  ((TMabkol2)-(select isnull(sum(Mablagh),0) from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy "+"))as Mabkol,MohatPay as TdateP "+" "+
                 " from Table_AR_MohasebeFardiParvane as a " +
                 "  where  " +
                 "  (TMabkol2) >(select isnull(sum(Mablagh),0)    from Table_Avarez_Daryaft where a.Id=IdAvarez and a.code_dy=code_dy "+")" +
                 " and Avarez = (select  Id   from Table_AR_M_Avarez where Active = '1' and  a.Avarez=Id and a.code_dy=code_dy ) " +" and code_dy='"+ClsFunction.code_dy+"'"+
                " "+ wh2 +
                 " order by  NameShaksh");           

             // Detaching first means a reload rebinds the grid to a fresh table; any error from
             // detaching is ignored.
             try{Dg.DataSource=null;}catch{}
             Dg.DataSource=DTable;
             Dg.Row=-2;
             // This needs the layout to have at least two root columns.
             Dg.CurrentColumn=Dg.RootTable.Columns[1];
             Dg.RootTable.AllowEdit=Janus.Windows.GridEX.InheritableBoolean.False;
             // Clearing every filter-row cell and the filter condition keeps a reload from hiding
             // new rows behind a filter left from before; any error is ignored.
             try
             {
                 for(int i=0;i<Dg.RootTable.Columns.Count;i++)Dg.FilterRow.Cells[i].Value=null;
                 Dg.RootTable.FilterCondition=null;
             }catch{}
        }
        #endregion
        private void PrintToolStripButton_Click(object sender, System.EventArgs e)
        {int roof=0;
         // Scans the rows and stops at the first one whose cell at index 8 converts to true.
         for(int i=0;i<Dg.RowCount;i++)
         {
             if(Convert.ToBoolean(Dg.GetRow(i).Cells[8].Value)==true)
             {roof=1;break;}
         }
         // With nothing ticked, an error message is shown and no printing happens.
         if(roof==0)
             FarsiMessageBox.MsgBox.ShowMessage(0,"لطفا ردیفی را انتخاب نمایید","خطا","تائید","خیر","انصراف",MessageBoxButtons.OK,MessageBoxIcon.Error,MessageBoxDefaultButton.Button1,MessageBoxOptions.RightAlign);
         else
             Classfrm.SFormRep.PrintParvaneFardiFishKoli();
        }
    }}
