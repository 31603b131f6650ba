// Stand-in for the Janus namespaces the suite imports without naming a type of them
// (Janus.Windows.GridEX.EditControls, .GridEX.Export, Janus.Windows.EditControls, .CalendarCombo,
// .UI.CalendarCombo, .Ribbon.Docking, .Common, Janus.Data): one small type in each, on the nearest
// Windows Forms control or framework type, so that the imports resolve.
using System;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace Janus.Windows.GridEX.EditControls
{
    /// <summary>A text edit box: a Windows Forms TextBox.</summary>
    public class EditBox : TextBox
    {
    }
}

namespace Janus.Windows.GridEX.Export
{
    /// <summary>Writes a grid's rows and visible columns as tab-separated text.</summary>
    public class GridEXExporter : Component
    {
        public GridEX GridEX { get; set; }

        public void Export(Stream stream)
        {
            StreamWriter writer = new StreamWriter(stream, Encoding.UTF8);
            StringBuilder line = new StringBuilder();
            foreach (GridEXColumn c in GridEX.RootTable.Columns)
                if (c.Visible) line.Append(c.Caption).Append('\t');
            writer.WriteLine(line.ToString().TrimEnd('\t'));
            foreach (GridEXRow row in GridEX.GetRows())
            {
                line.Length = 0;
                foreach (GridEXColumn c in GridEX.RootTable.Columns)
                    if (c.Visible) line.Append(row.Cells[c].Text).Append('\t');
                writer.WriteLine(line.ToString().TrimEnd('\t'));
            }
            writer.Flush();
        }
    }
}

namespace Janus.Windows.EditControls
{
    /// <summary>A combo box: a Windows Forms ComboBox.</summary>
    public class UIComboBox : ComboBox
    {
    }
}

namespace Janus.Windows.CalendarCombo
{
    /// <summary>A date picker: a Windows Forms DateTimePicker.</summary>
    public class CalendarCombo : DateTimePicker
    {
    }
}

namespace Janus.Windows.UI.CalendarCombo
{
    /// <summary>A date picker of the UI assembly: the same DateTimePicker.</summary>
    public class UICalendarCombo : DateTimePicker
    {
    }
}

namespace Janus.Windows.Ribbon.Docking
{
    /// <summary>A docking panel of the ribbon: a Windows Forms Panel.</summary>
    public class RibbonDockPanel : Panel
    {
    }
}

namespace Janus.Windows.Common
{
    /// <summary>The visual style shared by Janus controls; kept, nothing draws it.</summary>
    public class VisualStyleManager : Component
    {
        public string DefaultColorScheme { get; set; }
    }
}

namespace Janus.Data
{
    /// <summary>A DataSet that Janus data binding fills.</summary>
    public class JanusDataSet : DataSet
    {
    }
}
