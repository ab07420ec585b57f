// Stand-in for Telerik UI for WinForms (Telerik.WinControls.UI): the form, labels, panels, group
// box, collapsible panel, popup container, separator, progress bar and the data layout with its
// layout items, built on Windows Forms with only the members the program uses.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Windows.Forms.Layout;

namespace Telerik.WinControls.UI
{
    public class RadForm : Form, ISupportInitialize
    {
        public RootRadElement RootElement { get; } = new RootRadElement();

        /// <summary>
        /// BeginInit and EndInit do nothing here, while Telerik controls use this pair to hold back
        /// layout until the designer code has set their properties; the same holds for each empty
        /// pair below.
        /// </summary>
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class RadLabel : Label, ISupportInitialize
    {
        public RadLabel() { AutoSize = true; }

        public ContentAlignment TextAlignment { get => TextAlign; set => TextAlign = value; }
        public ContentAlignment ImageAlignment { get => ImageAlign; set => ImageAlign = value; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class RadPanel : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class RadGroupBox : GroupBox, ISupportInitialize
    {
        public string HeaderText { get => Text; set => Text = value; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>A panel whose content sits in PanelContainer; it is shown in place by the stand-in.</summary>
    public class RadPopupContainer : Panel, ISupportInitialize
    {
        public RadPopupContainer()
        {
            PanelContainer = new Panel { Dock = DockStyle.Fill };
            Controls.Add(PanelContainer);
        }

        public Panel PanelContainer { get; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>
    /// A panel with a header: a click on the header collapses the panel to the header and the next
    /// click expands it again. ExpandDirection Down puts the header on top, Up at the bottom, Left on
    /// the right side (a vertical strip). OwnerBoundsCache holds the bounds of the expanded panel.
    /// </summary>
    public class RadCollapsiblePanel : Panel, ISupportInitialize
    {
        private readonly Header header;
        private RadDirection expandDirection;
        private bool expanded = true;

        public RadCollapsiblePanel()
        {
            PanelContainer = new Panel { Dock = DockStyle.Fill };
            header = new Header(this);
            // The container comes first so that the header takes its edge before the container fills the rest.
            Controls.Add(PanelContainer);
            Controls.Add(header);
            ApplyDirection();
        }

        public Panel PanelContainer { get; }
        public string HeaderText { get => header.Text; set => header.Text = value; }
        /// <summary>
        /// Stored only: the stub changes the panel's size in a single step with no animation,
        /// whereas Telerik's collapsible panel animates expanding and collapsing by default.
        /// </summary>
        public RadEasingType AnimationEasingType { get; set; }
        public Rectangle OwnerBoundsCache { get; set; }

        public RadDirection ExpandDirection
        {
            get => expandDirection;
            set { expandDirection = value; ApplyDirection(); }
        }

        public override bool AutoScroll
        {
            get => PanelContainer.AutoScroll;
            set => PanelContainer.AutoScroll = value;
        }

        private bool Sideways => expandDirection == RadDirection.Left;

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            ApplyDirection();
        }

        private void ApplyDirection()
        {
            int thickness = Font.Height + 10;
            header.Dock = expandDirection == RadDirection.Up ? DockStyle.Bottom
                        : expandDirection == RadDirection.Left ? DockStyle.Right : DockStyle.Top;
            header.Size = new Size(thickness, thickness);
            header.Invalidate();
        }

        private void Toggle()
        {
            Rectangle bounds = Bounds;
            SuspendLayout();
            if (expanded)
            {
                OwnerBoundsCache = bounds;
                PanelContainer.Visible = false;
                if (Sideways) bounds = Rectangle.FromLTRB(bounds.Right - header.Width, bounds.Top, bounds.Right, bounds.Bottom);
                else if (expandDirection == RadDirection.Up) bounds = Rectangle.FromLTRB(bounds.Left, bounds.Bottom - header.Height, bounds.Right, bounds.Bottom);
                else bounds.Height = header.Height;
            }
            else
            {
                Rectangle open = OwnerBoundsCache;
                if (Sideways) bounds = Rectangle.FromLTRB(bounds.Right - open.Width, bounds.Top, bounds.Right, bounds.Bottom);
                else if (expandDirection == RadDirection.Up) bounds = Rectangle.FromLTRB(bounds.Left, bounds.Bottom - open.Height, bounds.Right, bounds.Bottom);
                else bounds.Height = open.Height;
                PanelContainer.Visible = true;
            }
            expanded = !expanded;
            Bounds = bounds;
            ResumeLayout();
            header.Invalidate();
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }

        private sealed class Header : Control
        {
            private readonly RadCollapsiblePanel owner;

            public Header(RadCollapsiblePanel owner)
            {
                this.owner = owner;
                SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer
                    | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
                Cursor = Cursors.Hand;
                BackColor = SystemColors.ControlLight;
            }

            protected override void OnClick(EventArgs e)
            {
                base.OnClick(e);
                owner.Toggle();
            }

            protected override void OnTextChanged(EventArgs e)
            {
                base.OnTextChanged(e);
                Invalidate();
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                Graphics g = e.Graphics;
                ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.RaisedInner);
                bool rtl = RightToLeft == RightToLeft.Yes;
                bool sideways = owner.Sideways;
                // The arrow points where the panel's free edge moves on the next click.
                int sign = owner.expanded ? -1 : 1;
                Point towards = owner.expandDirection == RadDirection.Up ? new Point(0, -sign)
                              : sideways ? new Point(-sign, 0) : new Point(0, sign);
                Point centre = sideways ? new Point(Width / 2, 10)
                             : new Point(rtl ? Width - 10 : 10, Height / 2);
                using (var brush = new SolidBrush(ForeColor))
                    g.FillPolygon(brush, Arrow(centre, towards));

                if (sideways)
                {
                    GraphicsState saved = g.Save();
                    g.TranslateTransform(Width, 20);
                    g.RotateTransform(90);
                    TextRenderer.DrawText(g, Text, Font, new Rectangle(0, 0, Height - 20, Width),
                        ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
                    g.Restore(saved);
                }
                else
                {
                    Rectangle text = rtl ? Rectangle.FromLTRB(4, 0, Width - 20, Height)
                                         : Rectangle.FromLTRB(20, 0, Width - 4, Height);
                    TextRenderer.DrawText(g, Text, Font, text, ForeColor, TextFormatFlags.VerticalCenter
                        | (rtl ? TextFormatFlags.Right | TextFormatFlags.RightToLeft : TextFormatFlags.Left));
                }
            }

            private static Point[] Arrow(Point c, Point to)
            {
                const int s = 4;
                // The tip lies towards "to", the base across it.
                Point tip = new Point(c.X + to.X * s / 2, c.Y + to.Y * s / 2);
                Point back = new Point(c.X - to.X * s / 2, c.Y - to.Y * s / 2);
                return new[] { tip, new Point(back.X + to.Y * s, back.Y + to.X * s), new Point(back.X - to.Y * s, back.Y - to.X * s) };
            }
        }
    }

    /// <summary>A line across the control, horizontal or vertical.</summary>
    public class RadSeparator : Control, ISupportInitialize
    {
        private Orientation orientation;

        public RadSeparator()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        public Orientation Orientation
        {
            get => orientation;
            set { orientation = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Rectangle line = orientation == Orientation.Vertical
                ? new Rectangle(Width / 2 - 1, 0, 2, Height)
                : new Rectangle(0, Height / 2 - 1, Width, 2);
            ControlPaint.DrawBorder3D(e.Graphics, line, Border3DStyle.Etched);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>
    /// A progress bar that fills from the left in proportion to Value1 between Minimum and Maximum,
    /// with its Text over the bar. Value1 outside the range is refused; a narrowed range pulls
    /// Value1 (and the other bound) inside.
    /// </summary>
    public class RadProgressBar : Control, ISupportInitialize
    {
        private int minimum, maximum = 100, value1;

        public RadProgressBar()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer
                | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
        }

        /// <summary>
        /// ProgressOrientation, the two separator colours and SweepAngle are stored but never read
        /// by OnPaint, so the bar always fills from the left; in Telerik the orientation sets the
        /// direction in which the bar fills.
        /// </summary>
        public ProgressOrientation ProgressOrientation { get; set; }
        public Color SeparatorColor1 { get; set; }
        public Color SeparatorColor2 { get; set; }
        public int SweepAngle { get; set; }

        public int Minimum
        {
            get => minimum;
            set
            {
                minimum = value;
                if (maximum < value) maximum = value;
                if (value1 < value) value1 = value;
                Invalidate();
            }
        }

        public int Maximum
        {
            get => maximum;
            set
            {
                maximum = value;
                if (minimum > value) minimum = value;
                if (value1 > value) value1 = value;
                Invalidate();
            }
        }

        public int Value1
        {
            get => value1;
            set
            {
                if (value < minimum || value > maximum)
                    throw new ArgumentOutOfRangeException(nameof(Value1), value, "Value1 must lie between Minimum and Maximum.");
                value1 = value;
                Invalidate();
            }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Rectangle track = new Rectangle(0, 0, Width - 1, Height - 1);
            int filled = maximum > minimum ? (int)((long)(value1 - minimum) * (Width - 2) / (maximum - minimum)) : 0;
            if (filled > 0)
                e.Graphics.FillRectangle(SystemBrushes.Highlight, new Rectangle(1, 1, filled, Height - 2));
            e.Graphics.DrawRectangle(SystemPens.ControlDark, track);
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter
                | (RightToLeft == RightToLeft.Yes ? TextFormatFlags.RightToLeft : 0));
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>A panel holding a layout control whose items place their controls.</summary>
    public class RadDataLayout : Panel, ISupportInitialize
    {
        public RadDataLayout()
        {
            LayoutControl = new RadLayoutControl();
            Controls.Add(LayoutControl);
        }

        public RadLayoutControl LayoutControl { get; }
        /// <summary>
        /// Stored only: nothing in the stub reads it, whereas Telerik's data layout uses it as the
        /// height of the items it generates.
        /// </summary>
        public int ItemDefaultHeight { get; set; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// <summary>
    /// A panel that places each item's AssociatedControl in the item's Bounds (less a 3-pixel
    /// margin), whatever the control's own Dock says.
    /// </summary>
    public class RadLayoutControl : Panel, ISupportInitialize
    {
        private readonly ItemLayout layout = new ItemLayout();
        private bool drawBorder;

        public RadLayoutControl()
        {
            Items = new RadItemOwnerCollection(() => PerformLayout());
            DrawBorder = true;
        }

        public RadItemOwnerCollection Items { get; }
        /// <summary>
        /// Stored only: the user cannot resize items in the stub, whereas in Telerik this lets the
        /// user drag item borders at run time.
        /// </summary>
        public bool AllowResize { get; set; }

        public bool DrawBorder
        {
            get => drawBorder;
            set { drawBorder = value; BorderStyle = value ? BorderStyle.FixedSingle : BorderStyle.None; }
        }

        public override LayoutEngine LayoutEngine => layout;

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }

        private sealed class ItemLayout : LayoutEngine
        {
            public override bool Layout(object container, LayoutEventArgs layoutEventArgs)
            {
                var owner = (RadLayoutControl)container;
                Point origin = owner.DisplayRectangle.Location;
                foreach (RadItem item in owner.Items)
                {
                    if (item is LayoutControlItem cell && cell.AssociatedControl != null)
                    {
                        Rectangle bounds = Rectangle.Inflate(cell.Bounds, -3, -3);
                        bounds.Offset(origin);
                        cell.AssociatedControl.Bounds = bounds;
                    }
                }
                return false;
            }
        }
    }

    public class LayoutControlItem : RadItem
    {
        public Control AssociatedControl { get; set; }
        public Rectangle Bounds { get; set; }
    }
}
