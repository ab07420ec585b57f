// Stand-in for Telerik UI for WinForms (Telerik.WinControls.UI): the list view with its columns,
// groups and items, the list control with its items and the calculator drop-down, built on the
// Windows Forms ListView, ListBox and TextBox with only the members the program uses.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    /// <summary>A list of items (the simple list view); columns and groups are kept for the details view.</summary>
    public class RadListView : ListView, ISupportInitialize
    {
        public RadListView()
        {
            View = View.List;
            Groups = new ListViewDataItemGroupCollection(base.Groups);
        }

        public new ListViewDataItemGroupCollection Groups { get; }
        public bool ShowGridLines { get => GridLines; set => GridLines = value; }
        public bool AllowEdit { get => LabelEdit; set => LabelEdit = value; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class ListViewDetailColumn : ColumnHeader
    {
        public ListViewDetailColumn(string name, string headerText)
        {
            Name = name;
            Text = headerText;
        }

        public string HeaderText { get => Text; set => Text = value; }
    }

    /// <summary>An item of the list view; the values of its columns are kept beside its text.</summary>
    public class ListViewDataItem : ListViewItem
    {
        private readonly string[] values;

        public ListViewDataItem(string text) : base(text) { values = new string[0]; }

        public ListViewDataItem(string text, string[] values) : base(text) { this.values = values; }

        public Color BackColor2 { get; set; }
        public int NumberOfColors { get; set; }
    }

    /// <summary>A group of the list view: a Windows Forms group under its Text.</summary>
    public class ListViewDataItemGroup
    {
        internal readonly ListViewGroup Group;

        public ListViewDataItemGroup(string text) { Group = new ListViewGroup(text); }

        public string Text { get => Group.Header; set => Group.Header = value; }
    }

    public class ListViewDataItemGroupCollection : Collection<ListViewDataItemGroup>
    {
        private readonly ListViewGroupCollection groups;

        internal ListViewDataItemGroupCollection(ListViewGroupCollection groups) { this.groups = groups; }

        public void AddRange(ListViewDataItemGroup[] items)
        {
            foreach (ListViewDataItemGroup item in items) Add(item);
        }

        protected override void InsertItem(int index, ListViewDataItemGroup item)
        {
            base.InsertItem(index, item);
            groups.Insert(index, item.Group);
        }

        protected override void RemoveItem(int index)
        {
            groups.Remove(this[index].Group);
            base.RemoveItem(index);
        }

        protected override void SetItem(int index, ListViewDataItemGroup item)
        {
            groups.Remove(this[index].Group);
            groups.Insert(index, item.Group);
            base.SetItem(index, item);
        }

        protected override void ClearItems()
        {
            groups.Clear();
            base.ClearItems();
        }
    }

    /// <summary>A list box of RadListDataItem; with EnableAlternatingItemColor every other row is tinted.</summary>
    public class RadListControl : ListBox, ISupportInitialize
    {
        private bool alternating;

        public bool EnableAlternatingItemColor
        {
            get => alternating;
            set
            {
                alternating = value;
                DrawMode = value ? DrawMode.OwnerDrawFixed : DrawMode.Normal;
                Invalidate();
            }
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            if (e.Index < 0) return;
            bool selected = (e.State & DrawItemState.Selected) != 0;
            Color back = selected ? SystemColors.Highlight
                       : e.Index % 2 == 1 ? ControlPaint.Dark(BackColor, 0.05f) : BackColor;
            using (var brush = new SolidBrush(back)) e.Graphics.FillRectangle(brush, e.Bounds);
            bool rtl = RightToLeft == RightToLeft.Yes;
            TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), Font, e.Bounds,
                selected ? SystemColors.HighlightText : ForeColor, TextFormatFlags.VerticalCenter
                | (rtl ? TextFormatFlags.Right | TextFormatFlags.RightToLeft : TextFormatFlags.Left));
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class RadListDataItem
    {
        public string Text { get; set; } = "";

        public override string ToString() => Text;
    }

    /// <summary>A box for a number; Value reads and writes its text.</summary>
    public class RadCalculatorDropDown : TextBox, ISupportInitialize
    {
        public decimal Value
        {
            get
            {
                decimal.TryParse(Text, NumberStyles.Number, CultureInfo.InvariantCulture, out decimal value);
                return value;
            }
            set => Text = value.ToString(CultureInfo.InvariantCulture);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }
}
