/*
 * Form with one text box; Form1 uses only its Text property.
 */
using System.Windows.Forms;

namespace UpdateFensaroExtract
{
    public partial class Form2 : Form
    {
        public Form2()
        {
            InitializeComponent();
        }
    }
}
