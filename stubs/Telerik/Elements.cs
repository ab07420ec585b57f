// Stand-in for Telerik UI for WinForms (Telerik.WinControls): the element and item base classes
// that menu items and layout items are made of, their enums, the theme manager, the colour
// dialog and HslColor. Plain classes on Windows Forms with only the members the program uses.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public enum ElementVisibility { Visible, Hidden }

    public enum ClickMode { Release, Press }

    public enum RadAutoSizeMode { WrapAroundChildren }

    public enum RadFitToSizeMode { FitToParentBounds }

    public enum RadEasingType { OutElastic }

    public enum ProgressOrientation { Right }

    /// <summary>A node of a control's element tree: keeps its layout and look settings and its children.</summary>
    public abstract class RadElement
    {
        private readonly List<RadElement> children = new List<RadElement>();

        protected IList<RadElement> Children => children;

        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public Font Font { get; set; }
        public bool Enabled { get; set; } = true;
        public Padding Margin { get; set; }
        public Padding Padding { get; set; }
        public bool AutoSize { get; set; }
        public RadAutoSizeMode AutoSizeMode { get; set; }
        public RadFitToSizeMode FitToSizeMode { get; set; }
        public ElementVisibility Visibility { get; set; }

        public RadElement GetChildAt(int index) => children[index];
    }

    /// <summary>An element the user can click: menu items and layout items.</summary>
    public abstract class RadItem : RadElement
    {
        public ClickMode ClickMode { get; set; }

        public event EventHandler Click;

        protected virtual void OnClick(EventArgs e) => Click?.Invoke(this, e);

        internal void RaiseClick() => OnClick(EventArgs.Empty);
    }

    /// <summary>The items of a drop-down button or a layout control; tells its owner when they change.</summary>
    public class RadItemOwnerCollection : Collection<RadItem>
    {
        private readonly Action changed;

        internal RadItemOwnerCollection(Action changed) { this.changed = changed; }

        public void AddRange(params RadItem[] items)
        {
            foreach (RadItem item in items) Add(item);
        }

        protected override void InsertItem(int index, RadItem item) { base.InsertItem(index, item); changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); changed?.Invoke(); }
        protected override void SetItem(int index, RadItem item) { base.SetItem(index, item); changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); changed?.Invoke(); }
    }

    /// <summary>The root of a form's element tree.</summary>
    public class RootRadElement : RadElement
    {
        public bool ApplyShapeToControl { get; set; }
        public Size MaxSize { get; set; }
    }

    /// <summary>Holds the themes a form loads; the stand-in draws every control in the system look.</summary>
    public class RadThemeManager : Component
    {
    }

    /// <summary>A colour as hue, saturation and luminance (each 0..1) with alpha.</summary>
    public struct HslColor
    {
        private readonly int a;
        private readonly double h, s, l;

        private HslColor(int a, double h, double s, double l) { this.a = a; this.h = h; this.s = s; this.l = l; }

        public static HslColor FromAhsl(double h, double s, double l) => new HslColor(255, h, s, l);
    }

    /// <summary>A colour picker: the system colour dialog, starting from and returning SelectedColor.</summary>
    public class RadColorDialog : Component
    {
        public Icon Icon { get; set; }
        public RightToLeft RightToLeft { get; set; }
        public Color SelectedColor { get; set; }
        public HslColor SelectedHslColor { get; set; }

        public DialogResult ShowDialog(IWin32Window owner)
        {
            using (var dialog = new ColorDialog { Color = SelectedColor, FullOpen = true })
            {
                DialogResult result = dialog.ShowDialog(owner);
                if (result == DialogResult.OK) SelectedColor = dialog.Color;
                return result;
            }
        }
    }
}

namespace Telerik.WinControls.Enumerations
{
    public enum ToggleState { Off, On, Indeterminate }
}
