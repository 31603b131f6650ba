// Stand-in for DevComponents.DotNetBar.Controls.TextBoxX: a Windows Forms TextBox with the DotNetBar
// border style, focus highlight colour and watermark settings (the watermark is kept, not drawn).
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.DotNetBar.Controls
{
    public class TextBoxX : TextBox
    {
        public ElementStyle Border { get; } = new ElementStyle();
        public Color FocusHighlightColor { get; set; } = Color.Empty;
        public string WatermarkText { get; set; } = "";
        public eWatermarkBehavior WatermarkBehavior { get; set; }

        /// <summary>A text box cannot be see-through: a transparent colour keeps the window colour.</summary>
        public override Color BackColor
        {
            get => base.BackColor;
            set => base.BackColor = value.A < 255 && !value.IsEmpty ? SystemColors.Window : value;
        }
    }
}
