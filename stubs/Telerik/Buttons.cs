// Stand-in for Telerik UI for WinForms (Telerik.WinControls.UI): buttons, toggle buttons, check
// boxes, radio buttons and the drop-down button with its menu items, built on the Windows Forms
// Button and CheckBox with only the members the program uses.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Has only Down, Up and Left, unlike Telerik's RadDirection, which also has Right.
    /// </summary>
    public enum RadDirection { Down, Up, Left }

    public class StateChangedEventArgs : EventArgs
    {
        public StateChangedEventArgs(ToggleState toggleState) { ToggleState = toggleState; }

        public ToggleState ToggleState { get; }
    }

    public delegate void StateChangedEventHandler(object sender, StateChangedEventArgs args);

    public class RadButton : Button, ISupportInitialize
    {
        public ContentAlignment TextAlignment { get => TextAlign; set => TextAlign = value; }
        public ContentAlignment ImageAlignment { get => ImageAlign; set => ImageAlign = value; }

        /// <summary>
        /// BeginInit and EndInit do nothing in this stub. Telerik's controls use them to hold back
        /// layout until the designer code has set every property.
        /// </summary>
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>A button that stays pressed: a check box with the button look; ToggleState follows CheckState.</summary>
    public class RadToggleButton : CheckBox, ISupportInitialize
    {
        private CheckState raisedState;

        public RadToggleButton()
        {
            Appearance = Appearance.Button;
            TextAlign = ContentAlignment.MiddleCenter;
        }

        public event StateChangedEventHandler ToggleStateChanged;

        public ToggleState ToggleState
        {
            get => CheckState == CheckState.Checked ? ToggleState.On
                 : CheckState == CheckState.Indeterminate ? ToggleState.Indeterminate : ToggleState.Off;
            set => CheckState = value == ToggleState.On ? CheckState.Checked
                 : value == ToggleState.Indeterminate ? CheckState.Indeterminate : CheckState.Unchecked;
        }

        public bool IsChecked { get => Checked; set => Checked = value; }

        // Whichever of Checked and CheckState is set (Mono's Checked raises only CheckedChanged),
        // CheckStateChanged and ToggleStateChanged are raised once for each change of state.
        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            if (CheckState != raisedState) OnCheckStateChanged(EventArgs.Empty);
        }

        protected override void OnCheckStateChanged(EventArgs e)
        {
            if (CheckState == raisedState) return;
            raisedState = CheckState;
            base.OnCheckStateChanged(e);
            ToggleStateChanged?.Invoke(this, new StateChangedEventArgs(ToggleState));
        }

        // Check boxes and radio buttons draw their glyph on the reading side: on the right when
        // RightToLeft is Yes, with the text beside it.
        protected override void OnPaint(PaintEventArgs e)
        {
            if (Appearance == Appearance.Button)
            {
                base.OnPaint(e);
                return;
            }
            const int glyph = 13;
            bool rtl = RightToLeft == RightToLeft.Yes;
            Rectangle area = new Rectangle(Padding.Left, Padding.Top,
                ClientSize.Width - Padding.Horizontal, ClientSize.Height - Padding.Vertical);
            int y = area.Top + (area.Height - glyph) / 2;
            int x = rtl ? area.Right - glyph - 1 : area.Left + 1;
            ButtonState state = CheckState != CheckState.Unchecked ? ButtonState.Checked : ButtonState.Normal;
            if (!Enabled) state |= ButtonState.Inactive;
            DrawGlyph(e.Graphics, new Rectangle(x, y, glyph, glyph), state);

            Rectangle textArea = rtl
                ? Rectangle.FromLTRB(area.Left, area.Top, x - 3, area.Bottom)
                : Rectangle.FromLTRB(x + glyph + 3, area.Top, area.Right, area.Bottom);
            TextFormatFlags flags = TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak
                | (rtl ? TextFormatFlags.Right | TextFormatFlags.RightToLeft : TextFormatFlags.Left);
            TextRenderer.DrawText(e.Graphics, Text, Font, textArea,
                Enabled ? ForeColor : SystemColors.GrayText, flags);
            if (Focused && ShowFocusCues) ControlPaint.DrawFocusRectangle(e.Graphics, textArea);
        }

        private protected virtual void DrawGlyph(Graphics g, Rectangle bounds, ButtonState state) { }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class RadCheckBox : RadToggleButton
    {
        public RadCheckBox()
        {
            Appearance = Appearance.Normal;
            TextAlign = ContentAlignment.MiddleLeft;
            AutoSize = true;
        }

        private protected override void DrawGlyph(Graphics g, Rectangle bounds, ButtonState state)
        {
            if (CheckState == CheckState.Indeterminate) ControlPaint.DrawMixedCheckBox(g, bounds, state);
            else ControlPaint.DrawCheckBox(g, bounds, state);
        }
    }

    /// <summary>
    /// A radio button: a click turns it on (never off), and turning it on turns off the other
    /// radio buttons of the same parent. Drawn with the radio glyph.
    /// </summary>
    public class RadRadioButton : RadToggleButton
    {
        public RadRadioButton()
        {
            Appearance = Appearance.Normal;
            TextAlign = ContentAlignment.MiddleLeft;
            AutoCheck = false;
            AutoSize = true;
        }

        protected override void OnClick(EventArgs e)
        {
            if (!Checked) Checked = true;
            base.OnClick(e);
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            if (Checked && Parent != null)
            {
                foreach (Control sibling in Parent.Controls)
                {
                    if (sibling != this && sibling is RadRadioButton other) other.Checked = false;
                }
            }
            base.OnCheckedChanged(e);
        }

        private protected override void DrawGlyph(Graphics g, Rectangle bounds, ButtonState state) =>
            ControlPaint.DrawRadioButton(g, bounds, state);
    }

    /// <summary>The button part of a menu item.</summary>
    public class RadButtonElement : RadItem
    {
        public ContentAlignment Alignment { get; set; } = ContentAlignment.MiddleLeft;
        public int ShadowDepth { get; set; }
    }

    /// <summary>
    /// An item of a drop-down button's menu. Its children are the fill and border layers and
    /// the button element, in that order.
    /// </summary>
    public class RadMenuButtonItem : RadItem
    {
        public RadMenuButtonItem()
        {
            ButtonElement = new RadButtonElement();
            Children.Add(new Layer { Name = "Fill" });
            Children.Add(new Layer { Name = "Border" });
            Children.Add(ButtonElement);
        }

        public RadButtonElement ButtonElement { get; }
        public Color BorderHighlightColor { get; set; }
        public bool UseCompatibleTextRendering { get; set; } = true;

        private sealed class Layer : RadElement { }

        internal ToolStripItem CreateMenuItem()
        {
            var menuItem = new ToolStripMenuItem(Text)
            {
                Name = Name,
                Enabled = Enabled,
                Available = Visibility == ElementVisibility.Visible,
                Margin = Margin,
                Padding = Padding + ButtonElement.Padding,
                TextAlign = ButtonElement.Alignment,
            };
            if (Font != null) menuItem.Font = Font;
            menuItem.Click += (sender, e) => RaiseClick();
            return menuItem;
        }
    }

    public class RadMenuSeparatorItem : RadItem
    {
        public ContentAlignment TextAlignment { get; set; } = ContentAlignment.MiddleLeft;
    }

    /// <summary>A button that opens a menu of its Items (above it when DropDownDirection is Up).</summary>
    public class RadDropDownButton : Button, ISupportInitialize
    {
        private ContextMenuStrip menu;

        public RadDropDownButton()
        {
            Items = new RadItemOwnerCollection(null);
        }

        public RadItemOwnerCollection Items { get; }
        public RadDirection DropDownDirection { get; set; }
        /// <summary>
        /// The SVG is only stored here and never drawn. Telerik's drop-down button shows it as the
        /// button's image.
        /// </summary>
        public string SvgImageXml { get; set; }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            ShowDropDown();
        }

        private void ShowDropDown()
        {
            menu?.Dispose();
            menu = new ContextMenuStrip { RightToLeft = RightToLeft, Font = Font };
            foreach (RadItem item in Items)
            {
                if (item is RadMenuButtonItem button) menu.Items.Add(button.CreateMenuItem());
                else if (item is RadMenuSeparatorItem) menu.Items.Add(new ToolStripSeparator());
            }
            bool rtl = RightToLeft == RightToLeft.Yes;
            switch (DropDownDirection)
            {
                case RadDirection.Up:
                    menu.Show(this, new Point(rtl ? Width : 0, 0),
                        rtl ? ToolStripDropDownDirection.AboveLeft : ToolStripDropDownDirection.AboveRight);
                    break;
                case RadDirection.Left:
                    menu.Show(this, new Point(0, 0), ToolStripDropDownDirection.Left);
                    break;
                default:
                    menu.Show(this, new Point(rtl ? Width : 0, Height),
                        rtl ? ToolStripDropDownDirection.BelowLeft : ToolStripDropDownDirection.BelowRight);
                    break;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            // The arrow at the end of the button shows that it opens a menu.
            int size = 4, cy = Height / 2;
            int cx = RightToLeft == RightToLeft.Yes ? 8 : Width - 9;
            Point[] arrow = DropDownDirection == RadDirection.Up
                ? new[] { new Point(cx - size, cy + size / 2), new Point(cx + size, cy + size / 2), new Point(cx, cy - size / 2) }
                : new[] { new Point(cx - size, cy - size / 2), new Point(cx + size, cy - size / 2), new Point(cx, cy + size / 2) };
            using (var brush = new SolidBrush(Enabled ? ForeColor : SystemColors.GrayText))
                e.Graphics.FillPolygon(brush, arrow);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) menu?.Dispose();
            base.Dispose(disposing);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }
}
