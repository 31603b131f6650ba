// Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine (a report renderer, not rebuilt).
// A report keeps what the program gives it: the file it was loaded from, its data source tables,
// its parameter values, its selection formula and the text set on its objects; handed no tables,
// it reads the rows of the source its report class names (SourceRows). There is no .rpt
// layout: sections, objects and parameters are made as the program (or a designer-made report
// class) asks for them by position or name. Export, print and the viewer show those plainly.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Reflection;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private DataSet data = new DataSet();
        private DataDefinition dataDefinition;
        private ReportDefinition reportDefinition;
        private Database database;
        private bool discovered;
        private bool given;

        public string FileName { get; set; } = "";
        public bool IsLoaded { get; private set; }
        public string RecordSelectionFormula { get; set; } = "";
        public PrintOptions PrintOptions { get; } = new PrintOptions();

        public DataDefinition DataDefinition { get { Discover(); return dataDefinition; } }
        public ReportDefinition ReportDefinition { get { Discover(); return reportDefinition; } }

        /// <summary>
        /// The table, view or procedure (named "name;1", as the formulas name one) the report reads
        /// its rows from when it is handed none: the report class names it, as its .rpt file did.
        /// </summary>
        public virtual string SourceName { get { return ""; } }

        /// <summary>The table the source's rows are read from (its Location), where the layout's table names another.</summary>
        public virtual string SourceLocation { get { return SourceName; } }

        /// <summary>The data source tables (those handed over, else the report's source), each with the logon the program applies to it.</summary>
        public Database Database { get { return database ?? (database = new Database(data, given ? "" : SourceName, SourceLocation)); } }

        /// <summary>The tables given by SetDataSource, as they were when given; else the rows the report reads from its source.</summary>
        internal DataSet Rows() { return given ? data : SourceRows.Read(this); }

        /// <summary>Keeps the file name; the layout in it is not read.</summary>
        public virtual void Load(string filename)
        {
            FileName = filename ?? "";
            IsLoaded = true;
        }

        public void SetDataSource(DataSet dataSet)
        {
            data = dataSet == null ? new DataSet() : dataSet.Copy();
            given = true;
            database = null;
        }

        public void SetDataSource(DataTable dataTable)
        {
            var ds = new DataSet();
            if (dataTable != null) ds.Tables.Add(dataTable.Copy());
            data = ds;
            given = true;
            database = null;
        }

        public void SetParameterValue(string name, object val)
        {
            DataDefinition.ParameterFields.FindOrAdd(name).SetValue(val);
        }

        public void SetParameterValue(string name, object val, string subreport)
        {
            DataDefinition.ParameterFields.FindOrAdd(subreport + "." + name).SetValue(val);
        }

        public void SetParameterValue(int index, object val)
        {
            ((ParameterFieldDefinition)DataDefinition.ParameterFields[index]).SetValue(val);
        }

        public void Refresh()
        {
        }

        public void Close()
        {
            data = new DataSet();
            given = false;
            database = null;
        }

        /// <summary>Writes the tables, parameter values and texts: Excel as a real workbook, HTML, or text.</summary>
        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            PlainReport.Export(this, formatType, fileName);
        }

        /// <summary>Prints the plain rendering on the default printer, or writes it to print/ when there is none.</summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            PlainReport.Print(this, nCopies);
        }

        /// <summary>The name shown and printed: the report class's resource, else the loaded file.</summary>
        public virtual string Name
        {
            get
            {
                if (!string.IsNullOrEmpty(FileName)) return System.IO.Path.GetFileNameWithoutExtension(FileName.Replace('\\', '/'));
                return GetType().Name;
            }
        }

        /// <summary>
        /// A designer-made report class names its parameters and sections by its properties
        /// (Parameter_x returning DataDefinition.ParameterFields(n), Section1 returning Sections(n)):
        /// read them once, so the parameters carry the names the program sets values by.
        /// </summary>
        private void Discover()
        {
            if (discovered) return;
            discovered = true;
            dataDefinition = new DataDefinition();
            reportDefinition = new ReportDefinition();
            var props = GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance)
                .Where(p => p.DeclaringType != typeof(ReportDocument) && p.DeclaringType != typeof(ReportClass)
                            && p.GetIndexParameters().Length == 0 && p.CanRead)
                .OrderBy(p => p.MetadataToken);
            foreach (var p in props)
            {
                try
                {
                    if (p.PropertyType == typeof(IParameterField))
                    {
                        var f = p.GetValue(this, null) as ParameterFieldDefinition;
                        if (f != null) f.Name = p.Name.StartsWith("Parameter_") ? p.Name.Substring(10) : p.Name;
                    }
                    else if (p.PropertyType == typeof(Section))
                    {
                        var s = p.GetValue(this, null) as Section;
                        if (s != null) s.Name = p.Name;
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    /// <summary>Base of the designer-made report classes; their .rpt resource is named, not read.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; } = "";
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; } = "";

        public override string Name
        {
            get
            {
                string r = ResourceName;
                if (string.IsNullOrEmpty(FileName) && !string.IsNullOrEmpty(r))
                    return r.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) ? r.Substring(0, r.Length - 4) : r;
                return base.Name;
            }
        }
    }

    public class PrintOptions
    {
        public PaperSize PaperSize { get; set; } = PaperSize.DefaultPaperSize;
    }

    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    /// <summary>Parameters by position (made when first asked for) or by name.</summary>
    public class ParameterFieldDefinitions : IEnumerable
    {
        private readonly List<ParameterFieldDefinition> list = new List<ParameterFieldDefinition>();

        public int Count { get { return list.Count; } }

        public IParameterField this[int index]
        {
            get
            {
                while (list.Count <= index) list.Add(new ParameterFieldDefinition("Parameter" + (list.Count + 1)));
                return list[index];
            }
        }

        public IParameterField this[string name] { get { return FindOrAdd(name); } }

        internal ParameterFieldDefinition FindOrAdd(string name)
        {
            var f = list.FirstOrDefault(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
            if (f == null) list.Add(f = new ParameterFieldDefinition(name));
            return f;
        }

        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class ParameterFieldDefinition : IParameterField
    {
        internal ParameterFieldDefinition(string name) { Name = name; }

        public string Name { get; internal set; }
        public string ParameterFieldName { get { return Name; } }
        public bool HasCurrentValue { get; private set; }
        public object CurrentValue { get; private set; }

        internal void SetValue(object val)
        {
            CurrentValue = val;
            HasCurrentValue = true;
        }
    }

    public class ReportDefinition
    {
        private ReportObjects all;

        public Sections Sections { get; } = new Sections();

        /// <summary>The objects of every section; one asked for by a name none has is made in the first section.</summary>
        public ReportObjects ReportObjects { get { return all ?? (all = new ReportObjects(null, this)); } }
    }

    public class Sections : IEnumerable
    {
        private readonly List<Section> list = new List<Section>();

        public int Count { get { return list.Count; } }

        public Section this[int index]
        {
            get
            {
                while (list.Count <= index) list.Add(new Section("Section" + (list.Count + 1)));
                return list[index];
            }
        }

        public Section this[string name]
        {
            get
            {
                var s = list.FirstOrDefault(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (s == null) list.Add(s = new Section(name));
                return s;
            }
        }

        internal IEnumerable<Section> Items { get { return list; } }

        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class Section
    {
        internal readonly List<ReportObject> Objects = new List<ReportObject>();

        internal Section(string name)
        {
            Name = name;
            ReportObjects = new ReportObjects(this, null);
        }

        public string Name { get; internal set; }
        public ReportObjects ReportObjects { get; }
    }

    /// <summary>
    /// A section's objects, or (with no section) all the report's. By position an object not yet
    /// there is made as a field; by name, as a text object (Crystal names those Text1, Text2, ...).
    /// </summary>
    public class ReportObjects : IEnumerable
    {
        private readonly Section section;
        private readonly ReportDefinition definition;

        internal ReportObjects(Section section, ReportDefinition definition)
        {
            this.section = section;
            this.definition = definition;
        }

        private Section Home { get { return section ?? definition.Sections[0]; } }

        private List<ReportObject> Items
        {
            get { return section != null ? section.Objects : definition.Sections.Items.SelectMany(s => s.Objects).ToList(); }
        }

        public int Count { get { return Items.Count; } }

        public ReportObject this[int index]
        {
            get
            {
                var items = Items;
                while (items.Count <= index)
                {
                    var o = new FieldObject { Name = "Field" + (items.Count + 1) };
                    Home.Objects.Add(o);
                    items.Add(o);
                }
                return items[index];
            }
        }

        public ReportObject this[string name]
        {
            get
            {
                var o = Items.FirstOrDefault(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (o == null) Home.Objects.Add(o = new TextObject { Name = name });
                return o;
            }
        }

        public IEnumerator GetEnumerator() { return Items.GetEnumerator(); }
    }

    public class ReportObject
    {
        public string Name { get; set; } = "";
        public int Left { get; set; }
        public int Top { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }
    }

    public class TextObject : ReportObject
    {
        public string Text { get; set; } = "";
        public Font Font { get; private set; }
        public void ApplyFont(Font font) { Font = font; }
    }

    public class FieldObject : ReportObject
    {
        public Font Font { get; private set; }
        public void ApplyFont(Font font) { Font = font; }
    }

    /// <summary>The report's data source tables.</summary>
    public class Database
    {
        internal Database(DataSet data, string source, string location)
        {
            var names = data.Tables.Cast<DataTable>().Select(t => t.TableName).ToList();
            if (names.Count == 0 && !string.IsNullOrEmpty(source)) names.Add(source);
            Tables = new Tables(names.Select(n => new Table(n) { Location = n == source ? location : n }));
        }

        public Tables Tables { get; }
    }

    public class Tables : IEnumerable
    {
        private readonly List<Table> list;

        internal Tables(IEnumerable<Table> tables) { list = tables.ToList(); }

        public int Count { get { return list.Count; } }
        public Table this[int index] { get { return list[index]; } }
        public Table this[string name] { get { return list.First(t => string.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase)); } }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class Table
    {
        internal Table(string name)
        {
            Name = name;
            Location = name;
        }

        public string Name { get; }
        public string Location { get; set; }
        public TableLogOnInfo LogOnInfo { get; private set; } = new TableLogOnInfo();

        public void ApplyLogOnInfo(TableLogOnInfo logOnInfo)
        {
            LogOnInfo = logOnInfo ?? new TableLogOnInfo();
        }
    }
}
