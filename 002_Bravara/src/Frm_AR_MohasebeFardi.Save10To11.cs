/*
 * Validates and saves one record of type 10 or 11 from this form's tab-specific controls into
 * Table_AR_MohasebeFardiParvane, scoped to ClsFunction.code_dy. Save10 and Save11 follow the same
 * steps. They run a chain of guard checks that show an error dialog and stop, then ask the user to
 * confirm. Then they build one parameterised SqlCommand on the shared Fensaro.set_data.con
 * connection: an insert when the tab's Id box is enabled, or an update when it is disabled. After
 * a successful write they call Sharh_Save_Delete and Reset1 and set the form fields
 * Sharh_save_delete and dgcount.
 */
using System;
using System.Windows.Forms;
using fensaro;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;
using Janus.Windows.GridEX;

namespace Bravara;

public partial class Frm_AR_MohasebeFardi : Form
{
	/// <summary>
	/// Saves the type-10 tab. The guards run in this order: fixed-Id check, mandatory fields,
	/// MohatPay10 date, TDate10 date, computed amount, confirmation. The first that fails shows its
	/// message and nothing is written.
	/// </summary>
	public void Save10()
	{
		System.Data.DataTable dataTable = new System.Data.DataTable();
		// Looks up one fixed Id literal for the current code_dy. A returned row means that Id
		// already exists in the table.
		dataTable = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='101010101010101010' and code_dy='" + ClsFunction.code_dy + "' ");
		// Blocks only a save with an empty TId10 while that row exists. When TId10 holds a value,
		// the check is skipped even if the row is present.
		if (dataTable.Rows.Count > 0 && string.IsNullOrEmpty(TId10.Text.Trim()))
		{
			FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 10 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			return;
		}
		// The non-short-circuit | evaluates all three Trim calls, so each of these controls must
		// have non-null Text. Any one blank field stops the save.
		if (string.IsNullOrEmpty(TNameShakhash10.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate10.Text.Trim()))
		{
			FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			return;
		}
		// MohatPay10 is validated before TDate10, and only it gets focus back on failure. A bad
		// TDate10 shows the same message but leaves focus where it was.
		if (!ClsFunction.IsDate(MohatPay10.Text))
		{
			FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			MohatPay10.Focus();
		}
		else if (!ClsFunction.IsDate(TDate10.Text))
		{
			// No focus change here, unlike the MohatPay10 branch above.
			FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
		}
		else
		{
			// TMabAvarez10 is filled by the calculation step, so an empty box means the
			// calculation has not been run for this record.
			if (TMabAvarez10.Text.Trim() == "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				return;
			}
			// Only an explicit Yes continues. Any other result returns focus to the name field and
			// writes nothing.
			DialogResult dialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (dialogResult != DialogResult.Yes)
			{
				TNameShakhash10.Focus();
				return;
			}
			double num = ClsFunction.Val(TMabAvarez10.Text);
			System.Data.SqlClient.SqlCommand selectCommand = new System.Data.SqlClient.SqlCommand();
			selectCommand.Connection = Fensaro.set_data.con;
			// Enabled on TId10 selects the mode. An enabled box means a new record is inserted; a
			// disabled box means the record whose Id it shows is updated. Both tests read Enabled,
			// so exactly one CommandText is set.
			if (TId10.Enabled)
			{
				// The insert alone writes Noe, Avarez, code_dy and Id. The update below never
				// changes these four columns.
				selectCommand.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
				selectCommand.Parameters.AddWithValue("Noe", 10);
				// TAvarez.Tag must hold a value before saving, because ToString is called on it
				// here, outside the try block.
				selectCommand.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
				selectCommand.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				// The stored Id comes from ClsFunction.MaxId, fed with the trimmed TId10 text and
				// the table name, not from the text box directly.
				selectCommand.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId10.Text.Trim(), ""));
			}
			if (!TId10.Enabled)
			{
				// The WHERE clause fixes Noe=10 and also filters by code_dy. An Id that exists
				// only under another Noe or code_dy therefore matches no row, and ExecuteNonQuery
				// succeeds with nothing changed.
				selectCommand.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=10 and Id = @IdEdit and  code_dy=@code_dy   ";
				// IdEdit is the Id as shown in the disabled box, so the update targets the record
				// that was loaded into the tab.
				selectCommand.Parameters.AddWithValue("IdEdit", TId10.Text.Trim());
				selectCommand.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
			}
			// From here on, parameters are shared by both statements. The update's SQL never uses
			// Noe or Avarez, and the insert's SQL never uses IdEdit.
			selectCommand.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar10);
			selectCommand.Parameters.AddWithValue("IdShaksh", IdShaksh10);
			selectCommand.Parameters.AddWithValue("IdZamin", TShSabti10.Tag.ToString());
			selectCommand.Parameters.AddWithValue("TShSabti", TShSabti10.Text);
			selectCommand.Parameters.AddWithValue("TNameShakhash2", TNameShakhash10.Text);
			// SelectedIndex is -1 when no item is selected, so -1 can be stored.
			selectCommand.Parameters.AddWithValue("Co1_2", Co1_10.SelectedIndex);
			selectCommand.Parameters.AddWithValue("TDate2", TDate10.Text);
			selectCommand.Parameters.AddWithValue("MohatPay", MohatPay10.Text);
			// For type 10 the area columns come from TMSF and TTRF. Save11 reads TMST and TTMT
			// into the same columns instead.
			selectCommand.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMSF.Text));
			// Type 10 writes constant zeros to every column that belongs to other record types.
			// Save11 differs only by filling CoZavabet from a combo.
			selectCommand.Parameters.AddWithValue("TArzeMabar", 0);
			selectCommand.Parameters.AddWithValue("CoZavabet", 0);
			// The bool Checked value is sent as is, so the column receives true or false.
			selectCommand.Parameters.AddWithValue("ChSaken2", ChSaken10.Checked);
			selectCommand.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TTRF.Text));
			selectCommand.Parameters.AddWithValue("TAvarezHamkaf", 0);
			selectCommand.Parameters.AddWithValue("TMsahatAval", 0);
			selectCommand.Parameters.AddWithValue("TAvarezAval", 0);
			selectCommand.Parameters.AddWithValue("CoPishamadgiAval", 0);
			selectCommand.Parameters.AddWithValue("TMsahatPAval", 0);
			selectCommand.Parameters.AddWithValue("TAvarezPAval", 0);
			selectCommand.Parameters.AddWithValue("TMsahatDovom", 0);
			selectCommand.Parameters.AddWithValue("TAvarezDovom", 0);
			selectCommand.Parameters.AddWithValue("CoPishamadgiDovom", 0);
			selectCommand.Parameters.AddWithValue("TMsahatPDovom", 0);
			selectCommand.Parameters.AddWithValue("TAvarezPDovom", 0);
			selectCommand.Parameters.AddWithValue("TSumAvarez", 0);
			selectCommand.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
			selectCommand.Parameters.AddWithValue("TAvarezAtash", 0);
			selectCommand.Parameters.AddWithValue("TAvarezKarshenasi", 0);
			// The amount columns are parsed from text through ClsFunction.Val. TMabAvarez2 is the
			// same value the empty check above required.
			selectCommand.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez10.Text));
			selectCommand.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT10.Text));
			selectCommand.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT10.Text));
			selectCommand.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol10.Text));
			selectCommand.Parameters.AddWithValue("TSharh2", TSharh10.Text);
			selectCommand.Parameters.AddWithValue("TZaribGT", 0);
			selectCommand.Parameters.AddWithValue("TMabGT", 0);
			// Shart_T is stored as text, for example "2" for the third item or "-1" when no item
			// is selected.
			selectCommand.Parameters.AddWithValue("Shart_T", comboTakhfif10.SelectedIndex.ToString());
			try
			{
				// The command does not open its connection, so Fensaro.set_data.con must already
				// be open at this point.
				selectCommand.ExecuteNonQuery();
				// These steps run only after the row is written. If one of them throws, the catch
				// block still shows the save error even though the row was already saved.
				Sharh_Save_Delete();
				Sharh_save_delete = "";
				dgcount = 1;
				// Reset1 runs last, after dgcount is set to 1, so the tab is cleared only on
				// success. On failure the user's input stays in place.
				Reset1();
			}
			catch (Exception ex)
			{
				// The exception text is appended on a new line. After this message the method ends
				// without resetting the form.
				FarsiMessageBox.MsgBox.ShowMessage(0, "خطا در ثبت اطلاعات" + Environment.NewLine + ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
		}
	}

	/// <summary>
	/// Saves the type-11 tab with the same guard chain and insert/update choice as Save10, using
	/// the controls whose names end in 11.
	/// </summary>
	public void Save11()
	{
		System.Data.DataTable dataTable = new System.Data.DataTable();
		// Same existence check as Save10, with a different fixed Id literal. It blocks only when
		// TId11 is empty.
		dataTable = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardiParvane where Id ='111111111111111111' and code_dy='" + ClsFunction.code_dy + "' ");
		if (dataTable.Rows.Count > 0 && string.IsNullOrEmpty(TId11.Text.Trim()))
		{
			FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 11 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			return;
		}
		// All three fields are tested with non-short-circuit |, and any one blank field aborts the
		// save.
		if (string.IsNullOrEmpty(TNameShakhash11.Text.Trim()) | string.IsNullOrEmpty(TAvarez.Text.Trim()) | string.IsNullOrEmpty(TDate11.Text.Trim()))
		{
			FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			return;
		}
		if (!ClsFunction.IsDate(MohatPay11.Text))
		{
			FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			MohatPay11.Focus();
		}
		else if (!ClsFunction.IsDate(TDate11.Text))
		{
			FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
		}
		else
		{
			// Requires that the amount in TMabAvarez11 has been calculated before the confirmation
			// dialog is shown.
			if (TMabAvarez11.Text.Trim() == "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "مبلغ عوارض محاسبه نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				return;
			}
			DialogResult dialogResult = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			if (dialogResult != DialogResult.Yes)
			{
				TNameShakhash11.Focus();
				return;
			}
			double num = ClsFunction.Val(TMabAvarez11.Text);
			System.Data.SqlClient.SqlCommand selectCommand = new System.Data.SqlClient.SqlCommand();
			selectCommand.Connection = Fensaro.set_data.con;
			// An enabled TId11 means a new insert, and a disabled TId11 means an update of the
			// shown Id.
			if (TId11.Enabled)
			{
				selectCommand.CommandText = " insert into Table_AR_MohasebeFardiParvane (Noe,Avarez,code_dy, Id, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, TMasahatK, TArzeMabar, CoZavabet, ChSaken2, TMsahatHamkaf, TAvarezHamkaf, TMsahatAval,    TAvarezAval, CoPishamadgiAval, TMsahatPAval, TAvarezPAval, TMsahatDovom, TAvarezDovom, CoPishamadgiDovom, TMsahatPDovom, TAvarezPDovom, TSumAvarez, TAvarezFazayeSabz, TAvarezAtash,             TAvarezKarshenasi, TMabAvarez2, TDT2, TMT2, TMabkol2, TSharh2,TZaribGT,TMabGT,Shart_T )  values ( @Noe,@Avarez,@code_dy, @Id, @CodeKhanevar, @IdShaksh, @IdZamin, @TShSabti, @TNameShakhash2, @Co1_2, @TDate2, @MohatPay, @TMasahatK, @TArzeMabar, @CoZavabet, @ChSaken2, @TMsahatHamkaf, @TAvarezHamkaf, @TMsahatAval,    @TAvarezAval, @CoPishamadgiAval, @TMsahatPAval, @TAvarezPAval, @TMsahatDovom, @TAvarezDovom, @CoPishamadgiDovom, @TMsahatPDovom, @TAvarezPDovom, @TSumAvarez, @TAvarezFazayeSabz, @TAvarezAtash,             @TAvarezKarshenasi, @TMabAvarez2, @TDT2, @TMT2, @TMabkol2, @TSharh2,@TZaribGT,@TMabGT,@Shart_T)";
				selectCommand.Parameters.AddWithValue("Noe", 11);
				selectCommand.Parameters.AddWithValue("Avarez", TAvarez.Tag.ToString());
				selectCommand.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
				// As with type 10, the new Id is produced by ClsFunction.MaxId from the typed text
				// rather than taken verbatim.
				selectCommand.Parameters.AddWithValue("Id", ClsFunction.MaxId("Table_AR_MohasebeFardiParvane", TId11.Text.Trim(), ""));
			}
			if (!TId11.Enabled)
			{
				// The update is restricted to Noe=11 and the current code_dy, so it cannot
				// overwrite a type-10 row with the same Id.
				selectCommand.CommandText = "update Table_AR_MohasebeFardiParvane set CodeKhanevar=@CodeKhanevar, IdShaksh=@IdShaksh, IdZamin=@IdZamin, TShSabti=@TShSabti, TNameShakhash2=@TNameShakhash2, Co1_2=@Co1_2, TDate2=@TDate2, MohatPay=@MohatPay, TMasahatK=@TMasahatK, TArzeMabar=@TArzeMabar, CoZavabet=@CoZavabet, ChSaken2=@ChSaken2, TMsahatHamkaf=@TMsahatHamkaf, TAvarezHamkaf=@TAvarezHamkaf, TMsahatAval=@TMsahatAval,    TAvarezAval=@TAvarezAval, CoPishamadgiAval=@CoPishamadgiAval, TMsahatPAval=@TMsahatPAval, TAvarezPAval=@TAvarezPAval, TMsahatDovom=@TMsahatDovom, TAvarezDovom=@TAvarezDovom, CoPishamadgiDovom=@CoPishamadgiDovom, TMsahatPDovom=@TMsahatPDovom, TAvarezPDovom=@TAvarezPDovom, TSumAvarez=@TSumAvarez, TAvarezFazayeSabz=@TAvarezFazayeSabz, TAvarezAtash=@TAvarezAtash,             TAvarezKarshenasi=@TAvarezKarshenasi, TMabAvarez2=@TMabAvarez2, TDT2=@TDT2, TMT2=@TMT2, TMabkol2=@TMabkol2, TSharh2=@TSharh2,TZaribGT=@TZaribGT,TMabGT=@TMabGT,Shart_T=@Shart_T   where Noe=11 and Id = @IdEdit and  code_dy=@code_dy   ";
				selectCommand.Parameters.AddWithValue("IdEdit", TId11.Text.Trim());
				selectCommand.Parameters.AddWithValue("code_dy", ClsFunction.code_dy);
			}
			selectCommand.Parameters.AddWithValue("CodeKhanevar", CodeKhanevar11);
			selectCommand.Parameters.AddWithValue("IdShaksh", IdShaksh11);
			selectCommand.Parameters.AddWithValue("IdZamin", TShSabti11.Tag.ToString());
			selectCommand.Parameters.AddWithValue("TShSabti", TShSabti11.Text);
			selectCommand.Parameters.AddWithValue("TNameShakhash2", TNameShakhash11.Text);
			selectCommand.Parameters.AddWithValue("Co1_2", Co1_11.SelectedIndex);
			selectCommand.Parameters.AddWithValue("TDate2", TDate11.Text);
			selectCommand.Parameters.AddWithValue("MohatPay", MohatPay11.Text);
			// The type-11 area columns come from TMST and TTMT.
			selectCommand.Parameters.AddWithValue("TMasahatK", ClsFunction.Val(TMST.Text));
			selectCommand.Parameters.AddWithValue("TArzeMabar", 0);
			// This is the only column filled differently from type 10: CoZavabet holds Co2_11's
			// SelectedIndex, or -1 when nothing is selected, where Save10 writes 0.
			selectCommand.Parameters.AddWithValue("CoZavabet", Co2_11.SelectedIndex);
			selectCommand.Parameters.AddWithValue("ChSaken2", ChSaken11.Checked);
			selectCommand.Parameters.AddWithValue("TMsahatHamkaf", ClsFunction.Val(TTMT.Text));
			selectCommand.Parameters.AddWithValue("TAvarezHamkaf", 0);
			selectCommand.Parameters.AddWithValue("TMsahatAval", 0);
			selectCommand.Parameters.AddWithValue("TAvarezAval", 0);
			selectCommand.Parameters.AddWithValue("CoPishamadgiAval", 0);
			selectCommand.Parameters.AddWithValue("TMsahatPAval", 0);
			selectCommand.Parameters.AddWithValue("TAvarezPAval", 0);
			selectCommand.Parameters.AddWithValue("TMsahatDovom", 0);
			selectCommand.Parameters.AddWithValue("TAvarezDovom", 0);
			selectCommand.Parameters.AddWithValue("CoPishamadgiDovom", 0);
			selectCommand.Parameters.AddWithValue("TMsahatPDovom", 0);
			selectCommand.Parameters.AddWithValue("TAvarezPDovom", 0);
			selectCommand.Parameters.AddWithValue("TSumAvarez", 0);
			selectCommand.Parameters.AddWithValue("TAvarezFazayeSabz", 0);
			selectCommand.Parameters.AddWithValue("TAvarezAtash", 0);
			selectCommand.Parameters.AddWithValue("TAvarezKarshenasi", 0);
			selectCommand.Parameters.AddWithValue("TMabAvarez2", ClsFunction.Val(TMabAvarez11.Text));
			selectCommand.Parameters.AddWithValue("TDT2", ClsFunction.Val(TDT11.Text));
			selectCommand.Parameters.AddWithValue("TMT2", ClsFunction.Val(TMT11.Text));
			selectCommand.Parameters.AddWithValue("TMabkol2", ClsFunction.Val(TMabkol11.Text));
			selectCommand.Parameters.AddWithValue("TSharh2", TSharh11.Text);
			selectCommand.Parameters.AddWithValue("TZaribGT", 0);
			selectCommand.Parameters.AddWithValue("TMabGT", 0);
			selectCommand.Parameters.AddWithValue("Shart_T", comboTakhfif11.SelectedIndex.ToString());
			try
			{
				// On success the same post-save steps as Save10 run. If ExecuteNonQuery throws,
				// none of them run.
				selectCommand.ExecuteNonQuery();
				Sharh_Save_Delete();
				Sharh_save_delete = "";
				dgcount = 1;
				Reset1();
			}
			catch (Exception ex)
			{
				// The error dialog includes the exception message. The form keeps its input, so
				// the user can correct it and save again.
				FarsiMessageBox.MsgBox.ShowMessage(0, "خطا در ثبت اطلاعات" + Environment.NewLine + ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
		}
	}
}
