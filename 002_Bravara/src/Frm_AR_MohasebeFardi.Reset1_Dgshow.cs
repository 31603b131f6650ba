/*
 * Returns the individual-calculation form to a blank entry state and reloads the records grid for
 * the active tab. Reset1 clears the Id boxes and lookup tags, enables the grids, switches the
 * toolbar to new-record mode and focuses the first field of the selected tab. It then calls the
 * dgshow method for that tab and adapts labels and visibility to the office code prefix and to the
 * levy named in TAvarez. dgshow loads the selected levy's records, optionally only for the current
 * year, and turns coded columns into readable labels. It binds them to Dg and places the current
 * row according to dgcount, which the save path sets before it calls Reset1.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;
using Fensaro;
using Janus.Windows.GridEX;
namespace Bravara {
    public partial class Frm_AR_MohasebeFardi : Form
    {
        #region Btn1_Click
        /// <summary>
        /// Save2 calls this after a save completes. It leaves the form ready for a new entry
        /// without reloading the form itself. Some steps read TAvarez and ClsFunction.code_dy, so
        /// both must already be set.
        /// </summary>
        public void Reset1()
        {
            // Co1_21 is emptied here and refilled below only for the two levies that need a
            // category list. Every other levy leaves it empty.
            Co1_21.Items.Clear();
            Co1_21.Text = "";
            // Name boxes become read-only on reset. They are typically filled from a lookup that
            // also sets the matching Tag cleared further down, not by typing.
            TNameShakhash.ReadOnly=true;
            TNameShakhash2.ReadOnly=true;
            TNameShakhash3.ReadOnly=true;
            TNameShakhash4.ReadOnly=true;
            TNameShakhash5.ReadOnly=true;
            TNameShakhash6.ReadOnly=true;
            TNameShakhash7.ReadOnly=true;
            TNameShakhash8.ReadOnly=true;
            TNameShakhash9.ReadOnly=true;
            TNameShakhash10.ReadOnly=true;
            TNameShakhash11.ReadOnly=true;
            TNameShakhash12.ReadOnly=true;
            TNameShakhash13.ReadOnly=true;
            TNameShakhash14.ReadOnly=true;
            TNameShakhash15.ReadOnly=true;
            TNameShakhash16.ReadOnly=true;
            TNameShakhash17.ReadOnly=true;
            TNameShakhash18.ReadOnly=true;
            TNameShakhash19.ReadOnly=true;
            TNameShakhash20.ReadOnly=true;
            TNameShakhash21.ReadOnly=true;
            TNameShakhash22.ReadOnly=true;
            // TAvarez and its button are re-enabled so another levy can be chosen for the next
            // entry.
            TAvarez.Enabled = true;
            buttonX2.Enabled = true;
            toolStripButton2.Visible = false;
            TDeh.Text = ClsFunction.Name_dy;
            // FilterCondition is cleared inside its own try because a failure here must not stop
            // the rest of the reset.
            try
            {
                Dg.RootTable.FilterCondition = null;
            }
            catch { }
            // Each Id box is set to a space and then to empty. The text therefore always changes,
            // even when the box was already empty, so any TextChanged handler runs. An empty TId2
            // is what Save2 reads as a new record.
            TId.Text = " ";
            TId.Text = "";
            TId2.Text = " ";
            TId2.Text = "";
            TId3.Text = " ";
            TId3.Text = "";
            TId4.Text = " ";
            TId4.Text = "";
            TId5.Text = " ";
            TId5.Text = "";
            TId6.Text = " ";
            TId6.Text = "";
            TId7.Text = " ";
            TId7.Text = "";
            TId8.Text = " ";
            TId8.Text = "";
            TId9.Text = " ";
            TId9.Text = "";
            TId10.Text = " ";
            TId10.Text = "";
            TId11.Text = " ";
            TId11.Text = "";
            TId12.Text = " ";
            TId12.Text = "";
            TId13.Text = " ";
            TId13.Text = "";
            TId14.Text = " ";
            TId14.Text = "";
            TId15.Text = " ";
            TId15.Text = "";
            TId16.Text = " ";
            TId16.Text = "";
            TId17.Text = " ";
            TId17.Text = "";
            TId18.Text = " ";
            TId18.Text = "";
            TId19.Text = " ";
            TId19.Text = "";
            TId20.Text = " ";
            TId20.Text = "";
            TId21.Text = " ";
            TId21.Text = "";
            TId22.Text = " ";
            TId22.Text = "";
            TId23.Text = " ";
            TId23.Text = "";

            // code_dy must be at least two characters long, or Substring throws and the reset
            // stops here. Offices whose code does not start with "26" lose TMasahatHerfa and its
            // label. Nothing in this method shows them again.
            if (ClsFunction.code_dy.Substring(0, 2) != "26")
            {
                TMasahatHerfa.Visible = false;
                labelX21.Visible = false;
            }
            // Tags hold the keys chosen by lookups, such as the IdZamin that Save2 reads from
            // TShSabti.Tag. They are reset to empty strings rather than null so later
            // Tag.ToString() calls still work.
            TNameShakhash.Tag = "";
            TNameShakhash2.Tag = "";
            TNameShakhash3.Tag = "";
            TNameShakhash4.Tag = "";
            TNameShakhash5.Tag = "";
            TNameShakhash6.Tag = "";
            TNameShakhash7.Tag = "";
            TNameShakhash8.Tag = "";
            TNameShakhash9.Tag = "";
            TNameShakhash10.Tag = "";
            TNameShakhash11.Tag = "";
            TNameShakhash12.Tag = "";
            TNameShakhash13.Tag = "";
            TNameShakhash14.Tag = "";
            TNameShakhash15.Tag = "";
            TNameShakhash16.Tag = "";
            TNameShakhash17.Tag = "";
            TNameShakhash18.Tag = "";
            TNameShakhash19.Tag = "";
            TNameShakhash20.Tag = "";
            TNameShakhash21.Tag = "";
            TNameShakhash22.Tag = "";
            TNameShakhash23.Tag = "";

            TShSabti.Tag = "";
            TShSabti1.Tag = "";
            TShSabti2.Tag = "";
            TShSabti5.Tag = "";
            TShSabti6.Tag = "";
            TShSabti7.Tag = "";
            TShSabti8.Tag = "";
            TShSabti9.Tag = "";
            TShSabti1.Tag = "";
            TShSabti2.Tag = "";
            TShSabti5.Tag = "";
            TShSabti6.Tag = "";
            TShSabti18.Tag = "";
            TShSabti18.Text = "";
            TShSabti20.Tag = "";
            TShSabti20.Text = "";

            // The grids are enabled again so a record can be picked from any tab after the reset.
            Dg.Enabled = true;
            Dg2.Enabled = true;
            Dg3.Enabled = true;
            Dg4.Enabled = true;
            Dg5.Enabled = true;
            Dg6.Enabled = true;
            Dg7.Enabled = true;
            Dg8.Enabled = true;
            Dg9.Enabled = true;
            Dg10.Enabled = true;
            Dg11.Enabled = true;
            Dg12.Enabled = true;
            Dg13.Enabled = true;
            Dg14.Enabled = true;
            Dg15.Enabled = true;
            Dg16.Enabled = true;
            Dg17.Enabled = true;
            Dg18.Enabled = true;
            Dg19.Enabled = true;
            Dg20.Enabled = true;
            Dg21.Enabled = true;
            Dg22.Enabled = true;
            Dg23.Enabled = true;


            // Each tab index focuses one entry control on that tab. Adding, removing or reordering
            // tabs in tabControl2 means updating this index chain and the dgshow chain below.
            if (tabControl2.SelectedTabIndex == 0) TNameShakhash.Focus();
            // Tab 1 also shows toolStripButton2, which was hidden above. Tab 21 shows it again
            // after loading its grid. On every other tab it stays hidden.
            if (tabControl2.SelectedTabIndex == 1)
            {
                toolStripButton2.Visible = true;
                TShSabti.Focus();
            }
                     
            if (tabControl2.SelectedTabIndex == 2) TShSabti1.Focus();
            if (tabControl2.SelectedTabIndex == 3) TShSabti2.Focus();

            if (tabControl2.SelectedTabIndex == 4) TShSabti5.Focus();
            if (tabControl2.SelectedTabIndex == 5) TShSabti6.Focus();
            if (tabControl2.SelectedTabIndex == 6) TShSabti7.Focus();
            if (tabControl2.SelectedTabIndex == 7) TShSabti8.Focus();
            if (tabControl2.SelectedTabIndex == 8) TShSabti9.Focus();
            if (tabControl2.SelectedTabIndex == 9) TShSabti10.Focus();
            if (tabControl2.SelectedTabIndex == 10) TShSabti11.Focus();

            if (tabControl2.SelectedTabIndex == 11) TNameShakhash12.Focus();
            if (tabControl2.SelectedTabIndex == 12) TShSabti13.Focus();
            if (tabControl2.SelectedTabIndex == 13) TShSabti14.Focus();

            if (tabControl2.SelectedTabIndex == 14) TNameShakhash15.Focus();
            if (tabControl2.SelectedTabIndex == 15) TNameShakhash16.Focus();
            if (tabControl2.SelectedTabIndex == 16) TNameShakhash17.Focus();
            if (tabControl2.SelectedTabIndex == 17)
            {
                TShSabti18.Focus();
            }
            if (tabControl2.SelectedTabIndex == 18) TNameShakhash19.Focus();
            if (tabControl2.SelectedTabIndex == 19) TNameShakhash20.Focus();
            if (tabControl2.SelectedTabIndex == 20) TNameShakhash21.Focus();
            if (tabControl2.SelectedTabIndex == 21) TNameShakhash22.Focus();
            if (tabControl2.SelectedTabIndex == 22) TNameShakhash23.Focus();

            // New-record mode: Save and New are enabled, while Delete, Edit and the two
            // record-specific toolbar buttons stay off until a record is selected.
            SaveButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            toolStripButton1.Enabled = false;
            toolStripButton3.Enabled = false;
            NewButton.Enabled = true;

            // Only the grid of the visible tab is reloaded, so the other tabs keep whatever data
            // they last showed.
            if (tabControl2.SelectedTabIndex == 0) dgshow();
            if (tabControl2.SelectedTabIndex == 1) dgshow2();
            if (tabControl2.SelectedTabIndex == 2) dgshow3();
            if (tabControl2.SelectedTabIndex == 3) dgshow4();
            
            if (tabControl2.SelectedTabIndex == 4) dgshow5();
            if (tabControl2.SelectedTabIndex == 5) dgshow6();
            if (tabControl2.SelectedTabIndex == 6) dgshow7();
            if (tabControl2.SelectedTabIndex == 7) dgshow8();
            if (tabControl2.SelectedTabIndex == 8) dgshow9();
            if (tabControl2.SelectedTabIndex == 9) dgshow10();
            if (tabControl2.SelectedTabIndex == 10) dgshow11();

            if (tabControl2.SelectedTabIndex == 11) dgshow12();
            if (tabControl2.SelectedTabIndex == 12) dgshow13();
            if (tabControl2.SelectedTabIndex == 13) dgshow14();

            if (tabControl2.SelectedTabIndex == 14) dgshow15();
            if (tabControl2.SelectedTabIndex == 15) dgshow16();
            if (tabControl2.SelectedTabIndex == 16) dgshow17();
            if (tabControl2.SelectedTabIndex == 17) dgshow18();
            if (tabControl2.SelectedTabIndex == 18) dgshow19();
            if (tabControl2.SelectedTabIndex == 19) dgshow20();
            if (tabControl2.SelectedTabIndex == 20) dgshow21();
            if (tabControl2.SelectedTabIndex == 21)
            {
                dgshow22();
                toolStripButton2.Visible = true;
            }
            if (tabControl2.SelectedTabIndex == 22) dgshow23();


            

            // Offices with code prefix "04" price by unit amount. They see Arzesh_Karshenasi and
            // lose the three TArzeMabar boxes and their labels. This matches the "04" branch of
            // mohasebe, which reads the coefficient differently.
            if (ClsFunction.code_dy.Substring(0, 2) == "04")
            {

                labelX244.Text = "مبلغ واحد";
                labelX106.Visible = true;
                Arzesh_Karshenasi.Visible = true;
                TArzeMabar.Visible = false;
                labelX40.Visible = false;
                labelX52.Visible = false;
                TArzeMabar2.Visible = false;
                labelX86.Visible = false;
                TArzeMabar3.Visible = false;

            }


            // The levy is recognised by its exact display text in TAvarez after trimming, so any
            // change to the stored levy name stops these blocks from matching. Each block renames
            // tabItem41, relabels the value field and shows or hides TimeOr, Co1_21 and TNSOr.
            if (TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی")
            {
                tabItem41.Name = "عوارض ارزش افزوده ناشی از الحاق به بافت و تغییر کاربری عرصه در اجرای طرح های توسعه روستایی";
                labelX96.Text = "ارزش افزوده ملک";
                labelX65.Visible = false;
                TimeOr.Visible = false;
                Co1_21.Visible = false;
                labelX64.Visible = false;
                labelX108.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;

            }
            if (TAvarez.Text.Trim() == "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی")
            {
                tabItem41.Name = "عوارض ارزش افزوده ناشی از اجرای طرح های عمران روستایی";
                labelX96.Text = "ارزش افزوده ملک";
                labelX65.Visible = false;
                TimeOr.Visible = false;
                Co1_21.Visible = false;
                labelX64.Visible = false;
                labelX108.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;
            }
            // This levy and the installation levy below refill Co1_21 with their own category
            // lists. The selected index then refers to a position in these lists, so the item
            // order must stay fixed.
            if (TAvarez.Text.Trim() == "عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)")
            {
                tabItem41.Name = "عوارض مستحدثات واقع در محوطه املاک (آلاچیق، پارکینگ مسقف، استخر)";
                labelX96.Text = "ابعاد";
                Co1_21.Visible = true;
                labelX64.Visible = true;
                labelX108.Visible = true;
                Co1_21.Items.Clear();
                Co1_21.Items.Insert(0, "مسکونی");
                Co1_21.Items.Insert(1, "تجاری");
                Co1_21.Items.Insert(2, "اداری");
                labelX65.Visible = false;
                TimeOr.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;
            }
            // This is the only levy block that shows TNSOr together with the five-item Co1_21
            // list.
            if (TAvarez.Text.Trim() == "عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )")
            {
                tabItem41.Name = "عوارض صدور مجوز احداث و نصب تاسیسات روستایی ( دکلها ، تجهیزات و آنتن های مخابراتی ، ترانسفورماتور ها و نظائر آنها )";
                labelX96.Text = "مساحت";
                Co1_21.Visible = true;
                labelX64.Visible = true;
                labelX108.Visible = true;
                labelX98.Visible = true;
                TNSOr.Visible = true;

                Co1_21.Items.Clear();
                Co1_21.Items.Insert(0, "تجاری");
                Co1_21.Items.Insert(1, "مسکونی و اداری");
                Co1_21.Items.Insert(2,"صنعتی - کارگاهی- خدماتی- آموزشی- بهداشتی- درمانی- تفریحی- ورزشی- فرهنگی- هتلداری- گردشگری- حمل ونقل – انبار- پارکینگ عمومی ( توقفگاه ) و...");
                Co1_21.Items.Insert(3, "کشاورزی ( دامداری ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل وگیاه و....");
                Co1_21.Items.Insert(4, "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره");
                labelX65.Visible = false;
                TimeOr.Visible = false;
            }
            if (TAvarez.Text.Trim() == "عوارض چشمه های معدنی")
            {
                tabItem41.Name = "عوارض چشمه های معدنی";
                labelX96.Text = "مبلغ";
                labelX65.Visible = false;
                TimeOr.Visible = false;
                Co1_21.Visible = false;
                labelX64.Visible = false;
                labelX108.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;

            }
            if (TAvarez.Text.Trim() == "بهای خدمات ایمنی و آتش نشانی")
            {
                tabItem41.Name = "بهای خدمات ایمنی و آتش نشانی";
                labelX96.Text = "مبلغ";
                labelX65.Visible = false;
                TimeOr.Visible = false;
                Co1_21.Visible = false;
                labelX64.Visible = false;
                labelX108.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;

            }
            // This is the only levy block that shows TimeOr and its label.
            if (TAvarez.Text.Trim() == "بهای خدمات استفاده از پارکینگ های عمومی")
            {
                tabItem41.Name = "بهای خدمات استفاده از پارکینگ های عمومی";
                labelX96.Text = "مبلغ";
                labelX65.Visible = true;
                TimeOr.Visible = true;
                Co1_21.Visible = false;
                labelX64.Visible = false;
                labelX108.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;

            }
            if (TAvarez.Text.Trim() == "بهای خدمات مهاجرین و اتباع خارجی")
            {
                tabItem41.Name = "بهای خدمات مهاجرین و اتباع خارجی";
                labelX96.Text = "مبلغ";
                labelX65.Visible = false;
                TimeOr.Visible = false;
                Co1_21.Visible = false;
                labelX64.Visible = false;
                labelX108.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;
            }
            if (TAvarez.Text.Trim() == "بهای خدمات استفاده از مراکز رفاهی ، تفریحی ، فرهنگی ، ورزشی ، اجتمائی و خدماتی")
            {
                tabItem41.Name = "بهای خدمات استفاده از مراکز رفاهی ، تفریحی ، فرهنگی ، ورزشی ، اجتمائی و خدماتی";
                labelX96.Text = "مبلغ";
                labelX65.Visible = false;
                TimeOr.Visible = false;
                Co1_21.Visible = false;
                labelX64.Visible = false;
                labelX108.Visible = false;
                labelX98.Visible = false;
                TNSOr.Visible = false;

            }
            // TDeh is enabled last, after any control changes made for the chosen levy.
            TDeh.Enabled = true;
        }
        #endregion


        #region dgshow

        /// <summary>
        /// Loads the records of the levy in TAvarez.Tag for the current office into Dg. TAvarez.Tag
        /// must hold the levy key, since it is placed in the query as text. Reset1 calls this for
        /// tab 0.
        /// </summary>
        public void dgshow()
        {
            string lstr="";
            // With ChSal checked, only the current year's records are listed. The year is the
            // first four characters of date_roze, and the range runs from that year's 01/01 to
            // 12/30. Dates are compared as text, so they must share the yyyy/mm/dd layout.
            if (ChSal.Checked) 
            {
                lstr = "  and  DateAvarez>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAvarez<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
            }
            DataTable dt = new DataTable();
            // Noe and NoeSayer are cast to nvarchar so the code values can be overwritten with
            // text labels below. The Avarez column holds the levy name looked up by Id, not the
            // stored key. Results are ordered by Id, and the row positioning below relies on that
            // order.
            dt = ClsFunction.FunQry(false,"select Id,CodeKhanevar, IdShaksh, NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardi.Avarez and code_dy='"+ClsFunction.code_dy+"') as Avarez "+
            " ,cast( Noe as nvarchar(10)) as Noe , cast(NoeSayer as nvarchar(10)) as  NoeSayer, ZaribAvarez, Shart_T, ToleHesar, DateAvarez, Sharh, Mab,NameShaksh as  LastNameTag,DarsadTakhpiph,Takhpiph  ,Mab-Takhpiph as MabKol "+
                " from Table_AR_MohasebeFardi where  Avarez='" + TAvarez.Tag.ToString() + "' and code_dy='" + ClsFunction.code_dy.Trim() + "' " + lstr +" order by Id");


            try
            {
                if (dt.Rows.Count > 0)
                {
                    // Columns are addressed by position: 5 is Noe, 6 is NoeSayer, 7 is ZaribAvarez
                    // and 8 is Shart_T. Changing the select list shifts these indexes.
                    for (int i = 0; i <= dt.Rows.Count - 1; i++)
                    {
                        // Each if tests the value left by the one before. Once a code has become a
                        // label it no longer matches a later digit, so every cell is relabelled at
                        // most once. Codes outside the listed digits stay as stored.
                        if (dt.Rows[i][5].ToString().Trim() == "0") dt.Rows[i][5] = "مسکونی";
                        if (dt.Rows[i][5].ToString().Trim() == "1") dt.Rows[i][5] = "تجاری";
                        if (dt.Rows[i][5].ToString().Trim() == "2") dt.Rows[i][5] = "اداری";
                        if (dt.Rows[i][5].ToString().Trim() == "3") dt.Rows[i][5] = "سایر";

                        if (dt.Rows[i][6].ToString().Trim() == "0") dt.Rows[i][6] = "خدماتی ، آموزشی ، فرهنگی ، بهداشتی - درمانی ، تفریحی - ورزشی ، گردشگری ، هتلداری و ...";
                        if (dt.Rows[i][6].ToString().Trim() == "1") dt.Rows[i][6] = "صنعتی - کارگاهی ، حمل و نقل ، انبار و توقفگاه";
                        if (dt.Rows[i][6].ToString().Trim() == "2") dt.Rows[i][6] = "باغات ، اراضی مزروعی آبی ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل و گیاه و ...";
                        if (dt.Rows[i][6].ToString().Trim() == "3") dt.Rows[i][6] = "اراضی مزروعی دیمی";
                        if (dt.Rows[i][6].ToString().Trim() == "4") dt.Rows[i][6] = "سایر";
                    }
                    // ZaribAvarez codes 0 to 5 become descriptions of wall types and heights.
                    for (int i = 0; i <= dt.Rows.Count - 1; i++)
                    {

                        if (dt.Rows[i][7].ToString().Trim() == "0") dt.Rows[i][7] = "عوارض بر دیوارکشی از نوع بتنی تا ارتفاع 1/5 متر";
                        if (dt.Rows[i][7].ToString().Trim() == "1") dt.Rows[i][7] = "عوارض بر دیوار کشی از نوع بتنی با ارتفاع بیش از 1/5 متر";
                        if (dt.Rows[i][7].ToString().Trim() == "2") dt.Rows[i][7] = "عوارض بر دیوارکشی از نوع آجری تا ارتفاع 1/5 متر";
                        if (dt.Rows[i][7].ToString().Trim() == "3") dt.Rows[i][7] = "عوارض بر دیوارکشی از نوع آجری با ارتفاع بیش از 1/5 متر";
                        if (dt.Rows[i][7].ToString().Trim() == "4") dt.Rows[i][7] = "عوارض بر دیوار کشی از نوع فلزی، فنس و غیره تا ارتفاع 1/5 متر";
                        if (dt.Rows[i][7].ToString().Trim() == "5") dt.Rows[i][7] = "عوارض بر دیوار کشی از نوع فلزی ، فنس و غیره با ارتفاع بیش از 1/5 متر";
                    }
                    // Shart_T codes 0 to 3 become the discount condition labels. These match the
                    // comboTakhfif2 index that Save2 stores in Shart_T.
                    for (int i = 0; i <= dt.Rows.Count - 1; i++)
                    {
                        if (dt.Rows[i][8].ToString().Trim() == "0") dt.Rows[i][8] = "افراد بهزیستی";
                        if (dt.Rows[i][8].ToString().Trim() == "1") dt.Rows[i][8] = "کمیته امداد";
                        if (dt.Rows[i][8].ToString().Trim() == "2") dt.Rows[i][8] = "مجوز شورا";
                        if (dt.Rows[i][8].ToString().Trim() == "3") dt.Rows[i][8] = "ندارد";
                    }
                }
            }
            catch { }

            // Any exception while relabelling is swallowed. Rows not yet processed keep their raw
            // codes, and the table is still bound below.
            try { Dg.DataSource = null; }
            catch { }
            Dg.DataSource = dt;
            // The grid is read-only. Records are changed through the entry fields and Save2, not
            // in the grid.
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // Sort keys are cleared so rows keep the query's order by Id. That keeps the last row
            // as the highest Id.
            Dg.RootTable.SortKeys.Clear();
            // dgcount is 1 after Save2 inserts a record, so the grid moves to the last row. With
            // the Id order kept above, that is usually the record just added.
            if (dgcount == 1)
            {
                try
                {
                    Dg.Row = Dg.RowCount - 1;
                }
                catch { }
            }
            // dgcount is 0 after Save2 updates a record. In that case the grid's Row is set to -3
            // instead.
            if (dgcount == 0)
            {
                try
                {
                    Dg.Row = -3;
                }
                catch { }
            }
            // Every filter-row cell and the filter condition are cleared so the reloaded rows are
            // not hidden by an earlier filter. Any failure here is ignored.
            try
            {
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++) Dg.FilterRow.Cells[i].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch { }


        }

        #endregion
    }
}
