/*
 * Loads the rows of Table_AR_MohasebeFardiParvane for one Noe value into each of six Janus grids:
 * dgshow2 through dgshow7 use Noe 0, 1, 2, 5, 6 and 7 and fill Dg2 through Dg7. Each method
 * narrows the query by the Avarez id held in TAvarez.Tag and by ClsFunction.code_dy, and, when
 * ChSal is checked, by the year of set_data.date_roze. Except in dgshow5, each method then
 * replaces numeric code columns with fixed Persian labels by column position. Every method then
 * rebinds its grid, clears its sort keys, sets the current row from dgcount and clears its filter
 * row. Each method builds its own DataTable and touches only its own grid, so they can run in any
 * order, and SqlText escapes every value spliced into the SQL.
 */
using Janus.Windows.GridEX.EditControls;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using System.Data;
using fensaro;
using System;
using Fensaro;
using DevComponents.DotNetBar.Controls;

namespace Bravara
{
     public partial class Frm_AR_MohasebeFardi : Form
     {

          /// <summary>
          /// Makes a value safe to place between single quotes in the concatenated SQL by doubling
          /// every quote, so O'Brien becomes O''Brien. Convert.ToString of a null object gives an
          /// empty string, so a null Tag produces an empty literal instead of throwing.
          /// </summary>
          private static string SqlText(object value)
          {
               // Only single quotes are escaped. Callers must wrap the result in quotes
               // themselves, as every query in these methods does.
               return Convert.ToString(value).Replace("'", "''");
          }


          /// <summary>
          /// Fills Dg2 with Noe = 0 rows and converts the codes in columns 5, 6, 15 and 18 into
          /// labels. The indexes follow the select list (Id=0 … Noe=5, NoeSayer=6, Zavabet=15,
          /// Shart_T=18), so adding or reordering a selected column silently moves the conversions
          /// onto the wrong fields.
          /// </summary>
          public void dgshow2()
          {

               // Stays empty unless ChSal is checked, which leaves the query unrestricted by date.
               string Sqry3 = "";
               if (ChSal.Checked == true)
               {
                    // Builds a year range from the first four characters of set_data.date_roze: a
                    // value starting with YYYY yields TDate2 between 'YYYY/01/01' and
                    // 'YYYY/12/30'. Substring throws if date_roze has fewer than four characters,
                    // and this line sits outside any try, so the exception leaves the method
                    // before the grid is touched.
                    Sqry3 = "  and  TDate2>='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/01/01'  and  TDate2<='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/12/30'  ";
               }

               DataTable Dt8 = new DataTable();
               // Columns are selected in a fixed order that the index-based loops below depend on.
               // Noe and Zavabet are cast to nvarchar so the cells can later hold label text, and
               // NoeSayer and ToleHesar are constant placeholders. The Avarez name comes from a
               // correlated subquery on Table_AR_M_Avarez for the same code_dy. Rows are ordered
               // by Id, and because sort keys are cleared later, this is the order shown.
               Dt8 = ClsFunction.FunQry(false, "select Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe , cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh',  TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay,Shart_T from Table_AR_MohasebeFardiParvane where  Noe=0 and  Avarez='" + SqlText(TAvarez.Tag) + "'and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + Sqry3 + " order by Id");
               // Any exception during conversion is swallowed. Rows converted before the failure
               // keep their labels, the rest keep their raw codes, and the table is still bound to
               // the grid.
               try
               {
                    if (Dt8.Rows.Count > 0)
                    {
                         // Walks every row and rewrites cells in place. The DataTable, not the
                         // database, receives the labels.
                         for (int i = 0; i <= Dt8.Rows.Count - 1; i++)
                         {
                              // Each if compares the trimmed text of the cell, so a code of 3 (or
                              // " 3") matches "3". The checks run one after another without else,
                              // but once a cell holds a label it can no longer equal any later
                              // digit. For example, "2" becomes the commercial label and the
                              // following checks for "3" to "7" all fail. Codes outside 0 to 7, or
                              // DBNull (which gives ""), stay as they are.
                              if (Dt8.Rows[i][5].ToString().Trim() == "0")
                              {
                                   Dt8.Rows[i][5] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
                              }
                              if (Dt8.Rows[i][5].ToString().Trim() == "1")
                              {
                                   Dt8.Rows[i][5] = "مجتمع مسکونی (چند واحدی)";
                              }
                              if (Dt8.Rows[i][5].ToString().Trim() == "2")
                              {
                                   Dt8.Rows[i][5] = "تجاری، مجتمع تجاری متمرکز";
                              }
                              if (Dt8.Rows[i][5].ToString().Trim() == "3")
                              {
                                   Dt8.Rows[i][5] = "اداری";
                              }
                              if (Dt8.Rows[i][5].ToString().Trim() == "4")
                              {
                                   Dt8.Rows[i][5] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
                              }
                              if (Dt8.Rows[i][5].ToString().Trim() == "5")
                              {
                                   Dt8.Rows[i][5] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
                              }
                              if (Dt8.Rows[i][5].ToString().Trim() == "6")
                              {
                                   Dt8.Rows[i][5] = "کاربری صنعتی، صنعتی-تأسیساتی";
                              }
                              if (Dt8.Rows[i][5].ToString().Trim() == "7")
                              {
                                   Dt8.Rows[i][5] = "اصطبل، محل نگهداری دام، انبار، سایبان";
                              }

                              // Column 15 is Zavabet, the cast CoZavabet value. Only the codes 0
                              // and 1 have labels; any other code stays numeric.
                              if (Dt8.Rows[i][15].ToString().Trim() == "0")
                              {
                                   Dt8.Rows[i][15] = "مطابق ضوابط";
                              }
                              if (Dt8.Rows[i][15].ToString().Trim() == "1")
                              {
                                   Dt8.Rows[i][15] = "خارج از ضوابط";
                              }

                              // Column 6 is NoeSayer, which the query selects as the constant 0.
                              // In every row of this grid it therefore ends up with the label for
                              // "0", and the checks for 1 to 4 never match here.
                              if (Dt8.Rows[i][6].ToString().Trim() == "0")
                              {
                                   Dt8.Rows[i][6] = "طبقه همکف";
                              }
                              if (Dt8.Rows[i][6].ToString().Trim() == "1")
                              {
                                   Dt8.Rows[i][6] = "زیر زمین، پیلوت، طبقه اول";
                              }
                              if (Dt8.Rows[i][6].ToString().Trim() == "2")
                              {
                                   Dt8.Rows[i][6] = "طبقه دوم و بالاتر";
                              }
                              if (Dt8.Rows[i][6].ToString().Trim() == "3")
                              {
                                   Dt8.Rows[i][6] = "پیش آمدگی به شارع روباز";
                              }
                              if (Dt8.Rows[i][6].ToString().Trim() == "4")
                              {
                                   Dt8.Rows[i][6] = "پیش آمدگی به شارع سه طرف سرپوشیده";
                              }
                         }

                    }

                    // Column 18 is Shart_T, converted in its own loop. The loop needs no Count
                    // guard because it does nothing on an empty table.
                    for (int i = 0; i <= Dt8.Rows.Count - 1; i++)
                    {
                         // Maps Shart_T codes 0 to 3 to labels by trimmed text, the same way as
                         // above. Other values and nulls are left as they are.
                         if (Dt8.Rows[i][18].ToString().Trim() == "0")
                         {
                              Dt8.Rows[i][18] = "افراد بهزیستی";
                         }
                         if (Dt8.Rows[i][18].ToString().Trim() == "1")
                         {
                              Dt8.Rows[i][18] = "کمیته امداد";
                         }
                         if (Dt8.Rows[i][18].ToString().Trim() == "2")
                         {
                              Dt8.Rows[i][18] = "مجوز شورا";
                         }
                         if (Dt8.Rows[i][18].ToString().Trim() == "3")
                         {
                              Dt8.Rows[i][18] = "ندارد";
                         }
                    }

               }
               catch
               {
               }
               try
               {

                    // Detaches the previous table before the new one is bound. Any exception from
                    // the grid here is ignored, so the rebind below still happens.
                    Dg2.DataSource = null;
               }
               catch
               {
               }

               // Binds the freshly built table. This assignment is outside any try, so a failure
               // here leaves the method.
               Dg2.DataSource = Dt8;


               // Lets the user edit the cells, including the converted label cells, which now hold
               // text instead of codes.
               Dg2.RootTable.AllowEdit = InheritableBoolean.True;
               // Removing the sort keys keeps rows in the query's order by Id instead of any sort
               // left from a previous load.
               Dg2.RootTable.SortKeys.Clear();

               // dgcount is form state set elsewhere. A value of 1 moves the current row to the
               // last row. An empty grid makes the index -1, and any error from that assignment is
               // ignored.
               if (dgcount == 1)
               { try { Dg2.Row = Dg2.RowCount - 1; } catch { } }
               // With dgcount 0 the current row is set to -3. Any other dgcount value leaves the
               // row position to the grid.
               if (dgcount == 0)
               { try { Dg2.Row = -3; } catch { } }



               try
               {
                    // Blanks every cell of the filter row, one per root-table column, and then
                    // drops the filter condition, so the new data appears unfiltered. If the grid
                    // has no filter row, the exception is swallowed.
                    for (int g = 0; g < Dg2.RootTable.Columns.Count; g++)
                         Dg2.FilterRow.Cells[g].Value = null;
                    Dg2.RootTable.FilterCondition = null;

               }
               catch
               {
               }


          }

          /// <summary>
          /// Same flow as dgshow2 for Noe = 1 rows into Dg3, with the same column indexes. The one
          /// difference is that the Shart_T conversion (column 18) runs inside the main loop and
          /// the shared try.
          /// </summary>
          public void dgshow3()
          {

               string Sqry3 = "";
               if (ChSal.Checked == true)
               {
                    Sqry3 = "  and  TDate2>='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/01/01'  and  TDate2<='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/12/30'  ";
               }
               DataTable Dt9 = new DataTable();
               // Same select list and column order as dgshow2. Only the Noe filter value changes,
               // so indexes 5, 6, 15 and 18 mean the same fields.
               Dt9 = ClsFunction.FunQry(false, "select Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe , cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay,Shart_T from Table_AR_MohasebeFardiParvane where Noe=1 and  Avarez='" + SqlText(TAvarez.Tag) + "'and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + Sqry3 + " order by Id");
               try
               {
                    // One pass per row converts all four coded columns. An exception on any row
                    // stops the conversion of that row and every later row.
                    if (Dt9.Rows.Count > 0)
                    {
                         for (int i = 0; i <= Dt9.Rows.Count - 1; i++)
                         {
                              // Column 5 is Noe. Trimmed codes 0 to 7 get a label, and anything
                              // else stays raw.
                              if (Dt9.Rows[i][5].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][5] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][5] = "مجتمع مسکونی (چند واحدی)";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][5] = "تجاری، مجتمع تجاری متمرکز";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][5] = "اداری";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "4")
                              {
                                   Dt9.Rows[i][5] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "5")
                              {
                                   Dt9.Rows[i][5] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "6")
                              {
                                   Dt9.Rows[i][5] = "کاربری صنعتی، صنعتی-تأسیساتی";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "7")
                              {
                                   Dt9.Rows[i][5] = "اصطبل، محل نگهداری دام، انبار، سایبان";
                              }

                              // Column 15 is Zavabet. Only 0 and 1 are mapped.
                              if (Dt9.Rows[i][15].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][15] = "مطابق ضوابط";
                              }
                              if (Dt9.Rows[i][15].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][15] = "خارج از ضوابط";
                              }

                              // Column 6 is the constant NoeSayer from the query, so every row
                              // receives the "0" label.
                              if (Dt9.Rows[i][6].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][6] = "طبقه همکف";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][6] = "زیر زمین، پیلوت، طبقه اول";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][6] = "طبقه دوم و بالاتر";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][6] = "پیش آمدگی به شارع روباز";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "4")
                              {
                                   Dt9.Rows[i][6] = "پیش آمدگی به شارع سه طرف سرپوشیده";
                              }

                              // Column 18 is Shart_T. Codes 0 to 3 are mapped in the same row
                              // pass, after the other three columns.
                              if (Dt9.Rows[i][18].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][18] = "افراد بهزیستی";
                              }
                              if (Dt9.Rows[i][18].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][18] = "کمیته امداد";
                              }
                              if (Dt9.Rows[i][18].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][18] = "مجوز شورا";
                              }
                              if (Dt9.Rows[i][18].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][18] = "ندارد";
                              }
                         }
                    }

               }
               catch
               {
               }

               try
               {

                    // Clears the old binding and ignores any error, so the assignment below always
                    // runs.
                    Dg3.DataSource = null;
               }
               catch
               {
               }

               // Binding happens after conversion, so the grid shows labels rather than codes.
               Dg3.DataSource = Dt9;


               Dg3.RootTable.AllowEdit = InheritableBoolean.True;
               Dg3.RootTable.SortKeys.Clear();

               // Selects the last row for dgcount 1, or -3 for dgcount 0. Errors from the Row
               // setter are ignored.
               if (dgcount == 1)
               { try { Dg3.Row = Dg3.RowCount - 1; } catch { } }
               if (dgcount == 0)
               { try { Dg3.Row = -3; } catch { } }



               try
               {
                    // Resets every filter-row cell and the root table's filter condition. Any
                    // failure is swallowed, leaving whatever filter state was reached.
                    for (int g = 0; g < Dg3.RootTable.Columns.Count; g++)
                         Dg3.FilterRow.Cells[g].Value = null;
                    Dg3.RootTable.FilterCondition = null;

               }
               catch
               {
               }


          }

          /// <summary>
          /// Same flow as dgshow3 for Noe = 2 rows into Dg4, with identical column indexes and one
          /// combined conversion loop.
          /// </summary>
          public void dgshow4()
          {

               string Sqry3 = "";
               if (ChSal.Checked == true)
               {
                    Sqry3 = "  and  TDate2>='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/01/01'  and  TDate2<='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/12/30'  ";
               }
               DataTable Dt9 = new DataTable();
               // Only Noe=2 differs from the dgshow3 query. Keep the select lists in step, because
               // the index-based mapping below assumes this exact column order.
               Dt9 = ClsFunction.FunQry(false, "select Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe , cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay,Shart_T from Table_AR_MohasebeFardiParvane where  Noe=2 and  Avarez='" + SqlText(TAvarez.Tag) + "'and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + Sqry3 + " order by Id");
               try
               {
                    // Converts columns 5, 6, 15 and 18 per row inside one try, with the same
                    // skip-on-error behavior as dgshow3.
                    if (Dt9.Rows.Count > 0)
                    {
                         for (int i = 0; i <= Dt9.Rows.Count - 1; i++)
                         {
                              if (Dt9.Rows[i][5].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][5] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][5] = "مجتمع مسکونی (چند واحدی)";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][5] = "تجاری، مجتمع تجاری متمرکز";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][5] = "اداری";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "4")
                              {
                                   Dt9.Rows[i][5] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "5")
                              {
                                   Dt9.Rows[i][5] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "6")
                              {
                                   Dt9.Rows[i][5] = "کاربری صنعتی، صنعتی-تأسیساتی";
                              }
                              if (Dt9.Rows[i][5].ToString().Trim() == "7")
                              {
                                   Dt9.Rows[i][5] = "اصطبل، محل نگهداری دام، انبار، سایبان";
                              }

                              if (Dt9.Rows[i][15].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][15] = "مطابق ضوابط";
                              }
                              if (Dt9.Rows[i][15].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][15] = "خارج از ضوابط";
                              }

                              if (Dt9.Rows[i][6].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][6] = "طبقه همکف";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][6] = "زیر زمین، پیلوت، طبقه اول";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][6] = "طبقه دوم و بالاتر";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][6] = "پیش آمدگی به شارع روباز";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "4")
                              {
                                   Dt9.Rows[i][6] = "پیش آمدگی به شارع سه طرف سرپوشیده";
                              }

                              // Shart_T in column 18 follows the same four-code mapping. Unmapped
                              // values remain as returned.
                              if (Dt9.Rows[i][18].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][18] = "افراد بهزیستی";
                              }
                              if (Dt9.Rows[i][18].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][18] = "کمیته امداد";
                              }
                              if (Dt9.Rows[i][18].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][18] = "مجوز شورا";
                              }
                              if (Dt9.Rows[i][18].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][18] = "ندارد";
                              }
                         }
                    }

               }
               catch
               {
               }

               try
               {

                    // Unbinds Dg4 before rebinding, with exceptions ignored.
                    Dg4.DataSource = null;
               }
               catch
               {
               }

               Dg4.DataSource = Dt9;


               Dg4.RootTable.AllowEdit = InheritableBoolean.True;
               Dg4.RootTable.SortKeys.Clear();

               // Row placement depends on the shared dgcount field exactly as in the other
               // methods.
               if (dgcount == 1)
               { try { Dg4.Row = Dg4.RowCount - 1; } catch { } }
               if (dgcount == 0)
               { try { Dg4.Row = -3; } catch { } }



               try
               {
                    // Clears Dg4's filter row cells and condition so no earlier filter hides the
                    // new rows.
                    for (int g = 0; g < Dg4.RootTable.Columns.Count; g++)
                         Dg4.FilterRow.Cells[g].Value = null;
                    Dg4.RootTable.FilterCondition = null;

               }
               catch
               {
               }


          }

          /// <summary>
          /// Loads Noe = 5 rows into Dg5 without any code-to-label conversion. Noe and Zavabet are
          /// shown as the raw cast codes, and Shart_T is not selected.
          /// </summary>
          public void dgshow5()
          {
               string Sqry3 = "";
               if (ChSal.Checked == true)
               {
                    // Same optional year range as the other methods. It throws before the query if
                    // date_roze is shorter than four characters.
                    Sqry3 = "  and  TDate2>='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/01/01'  and  TDate2<='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/12/30'  ";
               }

               DataTable Dt9 = new DataTable();
               // TMasahatK is selected first, so every other column sits one position later than
               // in dgshow2. Code added here that uses dgshow2's indexes would address the wrong
               // fields.
               Dt9 = ClsFunction.FunQry(false, "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe , cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2 AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=5 and  Avarez='" + SqlText(TAvarez.Tag) + "'and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + Sqry3 + " order by Id");

               // Detaches Dg5's previous data source, ignoring errors.
               try
               {

                    Dg5.DataSource = null;
               }
               catch
               {
               }

               // Binds the raw query result directly, since this method does no conversion.
               Dg5.DataSource = Dt9;


               Dg5.RootTable.AllowEdit = InheritableBoolean.True;
               Dg5.RootTable.SortKeys.Clear();

               // Sets the current row from dgcount in the same way as the other grids.
               if (dgcount == 1)
               { try { Dg5.Row = Dg5.RowCount - 1; } catch { } }
               if (dgcount == 0)
               { try { Dg5.Row = -3; } catch { } }



               try
               {
                    // Clears every filter-row cell and the filter condition of Dg5, and swallows
                    // any error.
                    for (int g = 0; g < Dg5.RootTable.Columns.Count; g++)
                         Dg5.FilterRow.Cells[g].Value = null;
                    Dg5.RootTable.FilterCondition = null;

               }
               catch
               {
               }


          }

          /// <summary>
          /// Loads Noe = 6 rows into Dg6 and converts Noe and Shart_T to labels. Mab is computed in
          /// SQL rather than read from TMabAvarez2.
          /// </summary>
          public void dgshow6()
          {

               string Sqry3 = "";
               if (ChSal.Checked == true)
               {
                    Sqry3 = "  and  TDate2>='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/01/01'  and  TDate2<='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/12/30'  ";
               }
               DataTable Dt9 = new DataTable();
               // Column order here is TMasahatK=0 … Avarez=5, Noe=6, Shart_T=7, which the
               // conversion loop relies on. Mab adds eight TAvarez columns in SQL. Under standard
               // SQL, a NULL in any one of them makes that row's Mab NULL.
               Dt9 = ClsFunction.FunQry(false, "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TAvarezHamkaf+TAvarezAval+TAvarezPAval+TAvarezDovom+TAvarezPDovom+TAvarezFazayeSabz+TAvarezAtash+TAvarezKarshenasi  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=6 and  Avarez='" + SqlText(TAvarez.Tag) + "'and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + Sqry3 + " order by Id");
               try
               {
                    // All conversion happens inside this try. An exception leaves the remaining
                    // rows unconverted, and binding still follows.
                    if (Dt9.Rows.Count > 0)
                    {
                         for (int i = 0; i <= Dt9.Rows.Count - 1; i++)
                         {
                              // Column 6 is Noe in this select list. Codes 0 to 7 receive the same
                              // labels that column 5 gets in dgshow2 to dgshow4.
                              if (Dt9.Rows[i][6].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][6] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][6] = "مجتمع مسکونی (چند واحدی)";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][6] = "تجاری، مجتمع تجاری متمرکز";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][6] = "اداری";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "4")
                              {
                                   Dt9.Rows[i][6] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "5")
                              {
                                   Dt9.Rows[i][6] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "6")
                              {
                                   Dt9.Rows[i][6] = "کاربری صنعتی، صنعتی-تأسیساتی";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "7")
                              {
                                   Dt9.Rows[i][6] = "اصطبل، محل نگهداری دام، انبار، سایبان";
                              }
                              // Column 7 is Shart_T, placed directly after Noe in this query.
                              // Trimmed codes 0 to 3 map to labels, and other values stay.
                              if (Dt9.Rows[i][7].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][7] = "افراد بهزیستی";
                              }
                              if (Dt9.Rows[i][7].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][7] = "کمیته امداد";
                              }
                              if (Dt9.Rows[i][7].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][7] = "مجوز شورا";
                              }
                              if (Dt9.Rows[i][7].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][7] = "ندارد";
                              }
                         }
                    }

               }
               catch
               {
               }
               try
               {

                    // Unbinds Dg6, with any exception ignored.
                    Dg6.DataSource = null;
               }
               catch
               {
               }

               // Binds the converted table to Dg6.
               Dg6.DataSource = Dt9;


               Dg6.RootTable.AllowEdit = InheritableBoolean.True;
               Dg6.RootTable.SortKeys.Clear();

               // Uses dgcount to pick the last row or -3, as elsewhere. Exceptions from the Row
               // setter are swallowed.
               if (dgcount == 1)
               { try { Dg6.Row = Dg6.RowCount - 1; } catch { } }
               if (dgcount == 0)
               { try { Dg6.Row = -3; } catch { } }



               try
               {
                    // Empties Dg6's filter row and condition so all loaded rows are visible.
                    for (int g = 0; g < Dg6.RootTable.Columns.Count; g++)
                         Dg6.FilterRow.Cells[g].Value = null;
                    Dg6.RootTable.FilterCondition = null;

               }
               catch
               {
               }


          }

          /// <summary>
          /// Same flow as dgshow6 for Noe = 7 rows into Dg7. The one difference is that Mab comes
          /// directly from TMabAvarez2 rather than from a sum.
          /// </summary>
          public void dgshow7()
          {

               string Sqry3 = "";
               if (ChSal.Checked == true)
               {
                    Sqry3 = "  and  TDate2>='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/01/01'  and  TDate2<='" + SqlText(set_data.date_roze.Substring(0, 4)) + "/12/30'  ";
               }

               DataTable Dt9 = new DataTable();
               // Same column order as dgshow6 (Noe at 6, Shart_T at 7), with Noe=7 as the filter.
               Dt9 = ClsFunction.FunQry(false, "select TMasahatK, Id,CodeKhanevar, IdShaksh, TNameShakhash2 as NameShaksh, (select Name from Table_AR_M_Avarez where Id=Table_AR_MohasebeFardiParvane.Avarez and code_dy='" + SqlText(ClsFunction.code_dy) + "') as Avarez ,cast( Co1_2 as nvarchar(10)) as Noe ,Shart_T, cast(0 as nvarchar(10)) as  NoeSayer,'0' ToleHesar,TDate2 as  'DateAvarez', TSharh2 as 'Sharh', TMabAvarez2  AS Mab,'' as  LastNameTag,TDT2 AS 'DarsadTakhpiph',TMT2 as 'Takhpiph'  ,TMabkol2 as 'MabKol',cast( CoZavabet as nvarchar(10)) as Zavabet,TMabkol2 as MabP,MohatPay from Table_AR_MohasebeFardiParvane where  Noe=7 and  Avarez='" + SqlText(TAvarez.Tag) + "'and  code_dy='" + SqlText(ClsFunction.code_dy) + "' " + Sqry3 + " order by Id");
               try
               {
                    // An empty result skips the loop, and the empty table is still bound below.
                    if (Dt9.Rows.Count > 0)
                    {
                         for (int i = 0; i <= Dt9.Rows.Count - 1; i++)
                         {
                              // Maps Noe codes in column 6 to labels, checking each code in turn.
                              // A replaced cell no longer matches any later check.
                              if (Dt9.Rows[i][6].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][6] = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][6] = "مجتمع مسکونی (چند واحدی)";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][6] = "تجاری، مجتمع تجاری متمرکز";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][6] = "اداری";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "4")
                              {
                                   Dt9.Rows[i][6] = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "5")
                              {
                                   Dt9.Rows[i][6] = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "6")
                              {
                                   Dt9.Rows[i][6] = "کاربری صنعتی، صنعتی-تأسیساتی";
                              }
                              if (Dt9.Rows[i][6].ToString().Trim() == "7")
                              {
                                   Dt9.Rows[i][6] = "اصطبل، محل نگهداری دام، انبار، سایبان";
                              }
                              // Maps Shart_T codes in column 7. Values other than 0 to 3 stay
                              // unchanged.
                              if (Dt9.Rows[i][7].ToString().Trim() == "0")
                              {
                                   Dt9.Rows[i][7] = "افراد بهزیستی";
                              }
                              if (Dt9.Rows[i][7].ToString().Trim() == "1")
                              {
                                   Dt9.Rows[i][7] = "کمیته امداد";
                              }
                              if (Dt9.Rows[i][7].ToString().Trim() == "2")
                              {
                                   Dt9.Rows[i][7] = "مجوز شورا";
                              }
                              if (Dt9.Rows[i][7].ToString().Trim() == "3")
                              {
                                   Dt9.Rows[i][7] = "ندارد";
                              }
                         }

                    }

               }
               catch
               {
               }


               try
               {

                    // Clears Dg7's previous binding and ignores any error.
                    Dg7.DataSource = null;
               }
               catch
               {
               }

               // Binds the converted table to Dg7.
               Dg7.DataSource = Dt9;


               Dg7.RootTable.AllowEdit = InheritableBoolean.True;
               Dg7.RootTable.SortKeys.Clear();

               // The current row follows dgcount: the last row for 1, -3 for 0, and unchanged
               // otherwise.
               if (dgcount == 1)
               { try { Dg7.Row = Dg7.RowCount - 1; } catch { } }
               if (dgcount == 0)
               { try { Dg7.Row = -3; } catch { } }



               try
               {
                    // Clears all of Dg7's filter-row cells and its filter condition, and swallows
                    // any failure.
                    for (int g = 0; g < Dg7.RootTable.Columns.Count; g++)
                         Dg7.FilterRow.Cells[g].Value = null;
                    Dg7.RootTable.FilterCondition = null;

               }
               catch
               {
               }


          }




     }
}
