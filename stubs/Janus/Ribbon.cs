// Stand-in for Janus.Windows.Ribbon: the Ribbon (a Windows Forms TabControl of tabs, each a row of
// group boxes holding buttons), its commands (ButtonCommand, LabelCommand), RibbonStatusBar (a
// StatusStrip) and OfficeFormAdorner (keeps the form's colour settings; the form draws its own frame).
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.Ribbon
{
    public enum Office2007ColorScheme { Default, Blue, Black, Silver, Custom, Managed, VistaGlass, White, Obsidian, FromCurrentWindowsTheme }
    public enum ControlBoxDoubleClickAction { None, CloseTab }

    public delegate void CommandEventHandler(object sender, CommandEventArgs e);

    public class CommandEventArgs : EventArgs
    {
        public CommandEventArgs(CommandBase command) { Command = command; }
        public CommandBase Command { get; private set; }
    }

    /// <summary>Tool tips of a ribbon or status bar.</summary>
    public class SuperTipComponent
    {
        /// <summary>
        /// These settings are only stored, and this stub never shows a tool tip from them, unlike
        /// Janus, whose SuperTipComponent displays the ribbon's and status bar's tips.
        /// </summary>
        public int AutoPopDelay { get; set; }
        public Font Font { get; set; }
        public ImageList ImageList { get; set; }
    }

    /// <summary>A command of a ribbon group or status bar; Click is raised when its button is pressed.</summary>
    public class CommandBase : Component
    {
        private string text = "";
        private bool visible = true;
        private bool enabled = true;
        private Image image, largeImage;

        public event CommandEventHandler Click;
        internal event EventHandler Changed;

        public string Key { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public Shortcut Shortcut { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; OnChanged(); } }
        public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; OnChanged(); } }
        public Image Image { get { return image; } set { image = value; OnChanged(); } }
        public Image LargeImage { get { return largeImage; } set { largeImage = value; OnChanged(); } }

        private void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }

        /// <summary>Raises Click as a press of the command's button does.</summary>
        public void PerformClick()
        {
            if (!enabled) return;
            CommandEventArgs e = new CommandEventArgs(this);
            if (Click != null) Click(this, e);
            if (Pressed != null) Pressed(this, e);
        }

        internal event CommandEventHandler Pressed;
    }

    public class ButtonCommand : CommandBase { }

    public class LabelCommand : CommandBase { }

    public class CommandCollection : Collection<CommandBase>
    {
        internal event EventHandler Changed;
        public void AddRange(CommandBase[] commands) { foreach (CommandBase c in commands) Add(c); }
        protected override void InsertItem(int index, CommandBase item) { base.InsertItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnChanged(); }
        private void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }
    }

    /// <summary>A group of commands on a ribbon tab; Click is raised for a press of any of its commands.</summary>
    public class RibbonGroup : Component
    {
        private string text = "";
        private bool visible = true;
        internal event EventHandler Changed;
        public event CommandEventHandler Click;

        public RibbonGroup()
        {
            Commands = new CommandCollection();
            Commands.Changed += delegate { OnChanged(); };
        }

        public CommandCollection Commands { get; private set; }
        public string Key { get; set; }
        public string Name { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; OnChanged(); } }
        public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }

        internal void OnCommandPressed(CommandEventArgs e) { if (Click != null) Click(this, e); }
        private void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }
    }

    public class RibbonGroupCollection : Collection<RibbonGroup>
    {
        internal event EventHandler Changed;
        public void AddRange(RibbonGroup[] groups) { foreach (RibbonGroup g in groups) Add(g); }
        protected override void InsertItem(int index, RibbonGroup item) { base.InsertItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        private void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }
    }

    public class RibbonTab : Component
    {
        private string text = "";
        private bool visible = true;
        internal event EventHandler Changed;

        public RibbonTab()
        {
            Groups = new RibbonGroupCollection();
            Groups.Changed += delegate { OnChanged(); };
        }

        public RibbonGroupCollection Groups { get; private set; }
        public string Key { get; set; }
        public string Name { get; set; }
        public string Text { get { return text; } set { text = value ?? ""; OnChanged(); } }
        public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }

        private void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }
    }

    public class RibbonTabCollection : Collection<RibbonTab>
    {
        internal event EventHandler Changed;
        public void AddRange(RibbonTab[] tabs) { foreach (RibbonTab t in tabs) Add(t); }
        protected override void InsertItem(int index, RibbonTab item) { base.InsertItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        private void OnChanged() { if (Changed != null) Changed(this, EventArgs.Empty); }
    }

    /// <summary>The ribbon: one tab page per visible RibbonTab, one group box per visible group,
    /// one button per visible command. Minimized shows the tab headers only.</summary>
    public class Ribbon : Control, ISupportInitialize
    {
        private readonly TabControl tabs = new TabControl();
        private bool minimized;
        private int expandedHeight;
        private bool initializing;

        public event CommandEventHandler CommandClick;

        public Ribbon()
        {
            Tabs = new RibbonTabCollection();
            Tabs.Changed += delegate { Rebuild(); };
            SuperTipComponent = new SuperTipComponent();
            tabs.Dock = DockStyle.Fill;
            Controls.Add(tabs);
        }

        public RibbonTabCollection Tabs { get; private set; }
        public SuperTipComponent SuperTipComponent { get; private set; }
        public bool ShowCustomizeButton { get; set; }
        public bool ShowQuickCustomizeMenu { get; set; }
        public ControlBoxDoubleClickAction ControlBoxDoubleClickAction { get; set; }
        /// <summary>
        /// Office2007ColorScheme and Office2007CustomColor are only stored here, and nothing in
        /// this stub reads them, so the tab control keeps the plain Windows Forms look; Janus
        /// repaints the ribbon in the chosen colour scheme.
        /// </summary>
        public Office2007ColorScheme Office2007ColorScheme { get; set; }
        public Color Office2007CustomColor { get; set; }

        public bool Minimized
        {
            get { return minimized; }
            set
            {
                if (minimized == value) return;
                minimized = value;
                if (value) { expandedHeight = Height; Height = tabs.ItemSize.Height + 6; }
                else if (expandedHeight > 0) Height = expandedHeight;
            }
        }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; Rebuild(); }

        private ShortcutFilter shortcuts;

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (shortcuts == null) { shortcuts = new ShortcutFilter(this); Application.AddMessageFilter(shortcuts); }
        }

        protected override void OnHandleDestroyed(EventArgs e)
        {
            if (shortcuts != null) { Application.RemoveMessageFilter(shortcuts); shortcuts = null; }
            base.OnHandleDestroyed(e);
        }

        /// <summary>A key press in the ribbon's form that is a command's Shortcut presses that command.</summary>
        private class ShortcutFilter : IMessageFilter
        {
            private readonly Ribbon ribbon;
            public ShortcutFilter(Ribbon ribbon) { this.ribbon = ribbon; }

            public bool PreFilterMessage(ref Message m)
            {
                if (m.Msg != 0x0100 && m.Msg != 0x0104) return false;
                Form form = ribbon.FindForm();
                if (form == null || !form.ContainsFocus) return false;
                Shortcut key = (Shortcut)((int)(long)m.WParam | (int)Control.ModifierKeys);
                foreach (RibbonTab tab in ribbon.Tabs)
                    foreach (RibbonGroup group in tab.Groups)
                        foreach (CommandBase command in group.Commands)
                            if (command.Shortcut == key && command.Shortcut != Shortcut.None && command.Visible && command.Enabled)
                            {
                                command.PerformClick();
                                return true;
                            }
                return false;
            }
        }

        private void Rebuild()
        {
            if (initializing) return;
            int selected = tabs.SelectedIndex;
            tabs.SuspendLayout();
            tabs.TabPages.Clear();
            shownButtons.Clear();
            groupOf.Clear();
            foreach (RibbonTab tab in Tabs)
            {
                tab.Changed -= TabChanged;
                tab.Changed += TabChanged;
                if (!tab.Visible) continue;
                TabPage page = new TabPage(tab.Text);
                page.RightToLeft = RightToLeft;
                FlowLayoutPanel row = new FlowLayoutPanel();
                row.Dock = DockStyle.Fill;
                row.WrapContents = false;
                row.AutoScroll = true;
                row.FlowDirection = FlowDirection.LeftToRight;
                foreach (RibbonGroup group in tab.Groups)
                {
                    group.Changed -= TabChanged;
                    group.Changed += TabChanged;
                    if (group.Visible) row.Controls.Add(GroupBoxFor(group));
                }
                page.Controls.Add(row);
                tabs.TabPages.Add(page);
            }
            if (selected >= 0 && selected < tabs.TabPages.Count) tabs.SelectedIndex = selected;
            tabs.ResumeLayout();
        }

        private void TabChanged(object sender, EventArgs e) { Rebuild(); }

        private readonly Dictionary<CommandBase, Button> shownButtons = new Dictionary<CommandBase, Button>();
        private readonly Dictionary<CommandBase, RibbonGroup> groupOf = new Dictionary<CommandBase, RibbonGroup>();
        private readonly HashSet<CommandBase> wired = new HashSet<CommandBase>();

        private void ShowCommand(CommandBase c)
        {
            Button button;
            if (!shownButtons.TryGetValue(c, out button)) return;
            button.Text = c.Text;
            button.Image = c.LargeImage ?? c.Image;
            button.Visible = c.Visible;
            button.Enabled = c.Enabled;
        }

        private Control GroupBoxFor(RibbonGroup group)
        {
            GroupBox box = new GroupBox();
            box.Text = group.Text;
            FlowLayoutPanel buttons = new FlowLayoutPanel();
            buttons.Location = new Point(3, 18);
            buttons.AutoSize = true;
            buttons.WrapContents = false;
            buttons.FlowDirection = FlowDirection.LeftToRight;
            foreach (CommandBase command in group.Commands)
            {
                Button button = new Button();
                button.AutoSize = true;
                button.TextImageRelation = TextImageRelation.ImageAboveText;
                CommandBase c = command;
                button.Click += delegate { c.PerformClick(); };
                shownButtons[c] = button;
                groupOf[c] = group;
                if (wired.Add(c))
                {
                    c.Changed += delegate { ShowCommand(c); };
                    c.Pressed += delegate(object s, CommandEventArgs e)
                    {
                        RibbonGroup g;
                        if (groupOf.TryGetValue(c, out g)) g.OnCommandPressed(e);
                        if (CommandClick != null) CommandClick(this, e);
                    };
                }
                ShowCommand(c);
                buttons.Controls.Add(button);
            }
            box.Controls.Add(buttons);
            Size size = buttons.PreferredSize;
            box.Size = new Size(Math.Max(size.Width + 8, 60), size.Height + 24);
            return box;
        }
    }

    /// <summary>The status bar: a StatusStrip with one label per command of its panels.</summary>
    public class RibbonStatusBar : StatusStrip
    {
        public RibbonStatusBar()
        {
            LeftPanelCommands = new CommandCollection();
            RightPanelCommands = new CommandCollection();
            LeftPanelCommands.Changed += delegate { Rebuild(); };
            RightPanelCommands.Changed += delegate { Rebuild(); };
            SuperTipComponent = new SuperTipComponent();
        }

        public CommandCollection LeftPanelCommands { get; private set; }
        public CommandCollection RightPanelCommands { get; private set; }
        public SuperTipComponent SuperTipComponent { get; private set; }
        public Color Office2007CustomColor { get; set; }
        public bool UseCompatibleTextRendering { get; set; }
        public Size ImageSize { get { return ImageScalingSize; } set { ImageScalingSize = value; } }
        public bool ShowToolTips { get { return ShowItemToolTips; } set { ShowItemToolTips = value; } }

        private void Rebuild()
        {
            Items.Clear();
            foreach (CommandBase c in LeftPanelCommands) Items.Add(LabelFor(c, false));
            ToolStripStatusLabel spring = new ToolStripStatusLabel();
            spring.Spring = true;
            Items.Add(spring);
            foreach (CommandBase c in RightPanelCommands) Items.Add(LabelFor(c, true));
        }

        private readonly Dictionary<CommandBase, ToolStripStatusLabel> labels = new Dictionary<CommandBase, ToolStripStatusLabel>();

        private ToolStripItem LabelFor(CommandBase command, bool right)
        {
            ToolStripStatusLabel label;
            if (!labels.TryGetValue(command, out label))
            {
                label = new ToolStripStatusLabel();
                labels[command] = label;
                command.Changed += delegate { ShowLabel(command); };
                label.Click += delegate { command.PerformClick(); };
            }
            ShowLabel(command);
            return label;
        }

        private void ShowLabel(CommandBase command)
        {
            ToolStripStatusLabel label = labels[command];
            label.Text = command.Text;
            label.Image = command.Image;
            label.Visible = command.Visible;
        }
    }

    /// <summary>Office look for a form: the settings are kept; the form keeps its own frame.</summary>
    public class OfficeFormAdorner : Component, ISupportInitialize
    {
        public OfficeFormAdorner() { }
        public OfficeFormAdorner(IContainer container) { if (container != null) container.Add(this); }

        public Form Form { get; set; }
        public Office2007ColorScheme Office2007ColorScheme { get; set; }
        public Color Office2007CustomColor { get; set; }
        public string DocumentName { get; set; }
        public string ApplicationName { get; set; }
        public Font TitleBarFont { get; set; }

        /// <summary>
        /// BeginInit and EndInit have empty bodies, and Form, TitleBarFont, DocumentName and
        /// ApplicationName are only kept; Janus's adorner uses them to paint an Office-style title
        /// bar on the form it is given.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }
    }
}
