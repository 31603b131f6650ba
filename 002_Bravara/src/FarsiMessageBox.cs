using System.Windows.Forms;

// Bravara's message box, called as FarsiMessageBox.MsgBox.ShowMessage(kind, text, caption, button texts,
// buttons, icon, default button, options): right-to-left text with the caption, buttons and icon the
// caller names, like 004's Pmsgbox. The first argument (an int, MessegeBoxValue, MsgBoxStyle,
// Form_Direction or a colour scheme) and the three button texts change nothing in what is shown.
namespace FarsiMessageBox
{
    public class MsgBox
    {
        public enum Buttons { OK, OKCancel, YesNo, YesNoCancel }

        public enum MsgBoxOption { Information, Question, Warning, Error }

        public static DialogResult ShowMessage(object kind, string text, string caption,
            string button1 = "", string button2 = "", string button3 = "",
            MessageBoxButtons buttons = MessageBoxButtons.OK, MessageBoxIcon icon = MessageBoxIcon.None,
            MessageBoxDefaultButton defaultButton = MessageBoxDefaultButton.Button1,
            MessageBoxOptions options = MessageBoxOptions.RightAlign)
        {
            return MessageBox.Show(text, caption, buttons, icon, defaultButton,
                options | MessageBoxOptions.RightAlign | MessageBoxOptions.RtlReading);
        }
    }

    public enum MessegeBoxValue { None }

    public enum MsgBoxStyle { OkOnly, DefaultButton1 }

    public enum Form_Direction { Right, Left }
}
