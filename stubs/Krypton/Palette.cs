// Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): the palette component and
// its settings (common text and border, grid styles, ribbon colours) with their enums. The
// settings are kept for the forms that read them; the program draws no Krypton ribbon or grid.
using System;
using System.ComponentModel;
using System.Drawing;

namespace ComponentFactory.Krypton.Toolkit
{
    /// <summary>
    /// Each enum names only the members the program sets, so a setting left unset reads as the
    /// first member (Word, Center, Linear45Degrees) or as 0. Krypton's own enums also have an
    /// Inherit member, which is what an unset setting means there.
    /// </summary>
    public enum PaletteMode { Office2007Blue }

    /// <summary>
    /// No member is named here, so BaseRenderMode starts at 0 and can hold only an integer cast to
    /// the enum. Krypton's RendererMode names its renderers.
    /// </summary>
    public enum RendererMode { }

    [Flags]
    public enum PaletteDrawBorders { Top = 1, Bottom = 2, Left = 4, Right = 8 }

    public enum PaletteColorStyle { Linear45Degrees }

    public enum PaletteRelativeAlign { Center }

    public enum PaletteTextTrim { Word, EllipsisCharacter, EllipsisWord }

    public enum PaletteBackStyle { GridBackgrid3 }

    public class KryptonPalette : Component
    {
        public KryptonPalette() { }

        public KryptonPalette(IContainer container) { container?.Add(this); }

        public PaletteMode BasePaletteMode { get; set; }
        public RendererMode BaseRenderMode { get; set; }
        public KryptonPaletteCommon Common { get; } = new KryptonPaletteCommon();
        public KryptonPaletteGridStyles GridStyles { get; } = new KryptonPaletteGridStyles();
        public KryptonPaletteRibbon Ribbon { get; } = new KryptonPaletteRibbon();
    }

    /// <summary>
    /// Width, Rounding and DrawBorders start at 0 here, which means no sides. In Krypton they start
    /// at values meaning "inherit from the base palette".
    /// </summary>
    public class PaletteBorder
    {
        public Color Color1 { get; set; }
        public Color Color2 { get; set; }
        public PaletteDrawBorders DrawBorders { get; set; }
        public int Rounding { get; set; }
        public int Width { get; set; }
    }

    public class PaletteContentText
    {
        public Font Font { get; set; }
        public Color Color1 { get; set; }
        public Color Color2 { get; set; }
        public PaletteColorStyle ColorStyle { get; set; }
        public PaletteRelativeAlign TextH { get; set; }
        public PaletteRelativeAlign TextV { get; set; }
        public PaletteTextTrim Trim { get; set; }
    }

    public class PaletteContent
    {
        public PaletteContentText ShortText { get; } = new PaletteContentText();
        public PaletteContentText LongText { get; } = new PaletteContentText();
    }

    public class PaletteTripleRedirect
    {
        public PaletteBorder Border { get; } = new PaletteBorder();
        public PaletteContent Content { get; } = new PaletteContent();
    }

    public class KryptonPaletteCommon
    {
        public PaletteTripleRedirect StateCommon { get; } = new PaletteTripleRedirect();
    }

    public class PaletteGridState
    {
        public PaletteBackStyle BackStyle { get; set; }
    }

    public class KryptonPaletteGrid
    {
        public PaletteGridState StateCommon { get; } = new PaletteGridState();
    }

    public class KryptonPaletteGridStyles
    {
        public KryptonPaletteGrid GridCommon { get; } = new KryptonPaletteGrid();
        public KryptonPaletteGrid GridList { get; } = new KryptonPaletteGrid();
        public KryptonPaletteGrid GridSheet { get; } = new KryptonPaletteGrid();
        public KryptonPaletteGrid GridCustom1 { get; } = new KryptonPaletteGrid();
    }

    public class PaletteRibbonBack
    {
        public Color BackColor1 { get; set; }
        public Color BackColor2 { get; set; }
        public Color BackColor3 { get; set; }
        public Color BackColor4 { get; set; }
        public Color BackColor5 { get; set; }
    }

    public class PaletteRibbonText
    {
        public Color TextColor { get; set; }
    }

    public class PaletteRibbonDouble : PaletteRibbonBack
    {
        public Color TextColor { get; set; }
    }

    public class PaletteRibbonGeneral
    {
        public Color DisabledDark { get; set; }
        public Color DisabledLight { get; set; }
        public Color GroupDialogDark { get; set; }
        public Color GroupDialogLight { get; set; }
        public Color GroupSeparatorDark { get; set; }
        public Color GroupSeparatorLight { get; set; }
        public Color MinimizeBarDarkColor { get; set; }
        public Color MinimizeBarLightColor { get; set; }
        public Color QATButtonDarkColor { get; set; }
        public Color QATButtonLightColor { get; set; }
        public Color TabSeparatorColor { get; set; }
        public Color TabSeparatorContextColor { get; set; }
    }

    public class KryptonPaletteRibbonAppButton
    {
        public PaletteRibbonBack StateCommon { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack StateNormal { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack StatePressed { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack StateTracking { get; } = new PaletteRibbonBack();
    }

    public class KryptonPaletteRibbonGroupArea
    {
        public PaletteRibbonBack StateCommon { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack StateCheckedNormal { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack StateContextCheckedNormal { get; } = new PaletteRibbonBack();
    }

    public class KryptonPaletteRibbonGroupBaseText
    {
        public PaletteRibbonText StateCommon { get; } = new PaletteRibbonText();
        public PaletteRibbonText StateDisabled { get; } = new PaletteRibbonText();
        public PaletteRibbonText StateNormal { get; } = new PaletteRibbonText();
    }

    /// <summary>The settings of a ribbon group part in its common, normal, tracking and context states.</summary>
    public class KryptonPaletteRibbonGroupStates<T> where T : new()
    {
        public T StateCommon { get; } = new T();
        public T StateNormal { get; } = new T();
        public T StateTracking { get; } = new T();
        public T StateContextNormal { get; } = new T();
        public T StateContextTracking { get; } = new T();
    }

    public class KryptonPaletteRibbonQATMinibar
    {
        public PaletteRibbonBack StateCommon { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack StateActive { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack StateInactive { get; } = new PaletteRibbonBack();
    }

    public class KryptonPaletteRibbonTab
    {
        public PaletteRibbonDouble StateCommon { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble StateNormal { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble StateTracking { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble StateCheckedNormal { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble StateCheckedTracking { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble StateContextTracking { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble StateContextCheckedNormal { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble StateContextCheckedTracking { get; } = new PaletteRibbonDouble();
        public PaletteRibbonDouble OverrideFocus { get; } = new PaletteRibbonDouble();
    }

    public class KryptonPaletteRibbon
    {
        public KryptonPaletteRibbonAppButton RibbonAppButton { get; } = new KryptonPaletteRibbonAppButton();
        public PaletteRibbonBack RibbonAppMenuDocs { get; } = new PaletteRibbonBack();
        public PaletteRibbonText RibbonAppMenuDocsEntry { get; } = new PaletteRibbonText();
        public PaletteRibbonText RibbonAppMenuDocsTitle { get; } = new PaletteRibbonText();
        public PaletteRibbonBack RibbonAppMenuInner { get; } = new PaletteRibbonBack();
        public PaletteRibbonBack RibbonAppMenuOuter { get; } = new PaletteRibbonBack();
        public PaletteRibbonGeneral RibbonGeneral { get; } = new PaletteRibbonGeneral();
        public KryptonPaletteRibbonGroupArea RibbonGroupArea { get; } = new KryptonPaletteRibbonGroupArea();
        public KryptonPaletteRibbonGroupBaseText RibbonGroupButtonText { get; } = new KryptonPaletteRibbonGroupBaseText();
        public KryptonPaletteRibbonGroupBaseText RibbonGroupCheckBoxText { get; } = new KryptonPaletteRibbonGroupBaseText();
        public KryptonPaletteRibbonGroupBaseText RibbonGroupLabelText { get; } = new KryptonPaletteRibbonGroupBaseText();
        public KryptonPaletteRibbonGroupBaseText RibbonGroupRadioButtonText { get; } = new KryptonPaletteRibbonGroupBaseText();
        public KryptonPaletteRibbonGroupStates<PaletteRibbonBack> RibbonGroupCollapsedBack { get; } = new KryptonPaletteRibbonGroupStates<PaletteRibbonBack>();
        public KryptonPaletteRibbonGroupStates<PaletteRibbonBack> RibbonGroupCollapsedBorder { get; } = new KryptonPaletteRibbonGroupStates<PaletteRibbonBack>();
        public KryptonPaletteRibbonGroupStates<PaletteRibbonBack> RibbonGroupCollapsedFrameBack { get; } = new KryptonPaletteRibbonGroupStates<PaletteRibbonBack>();
        public KryptonPaletteRibbonGroupStates<PaletteRibbonBack> RibbonGroupCollapsedFrameBorder { get; } = new KryptonPaletteRibbonGroupStates<PaletteRibbonBack>();
        public KryptonPaletteRibbonGroupStates<PaletteRibbonText> RibbonGroupCollapsedText { get; } = new KryptonPaletteRibbonGroupStates<PaletteRibbonText>();
        public KryptonPaletteRibbonGroupStates<PaletteRibbonBack> RibbonGroupNormalBorder { get; } = new KryptonPaletteRibbonGroupStates<PaletteRibbonBack>();
        public KryptonPaletteRibbonGroupStates<PaletteRibbonDouble> RibbonGroupNormalTitle { get; } = new KryptonPaletteRibbonGroupStates<PaletteRibbonDouble>();
        public PaletteRibbonBack RibbonQATFullbar { get; } = new PaletteRibbonBack();
        public KryptonPaletteRibbonQATMinibar RibbonQATMinibar { get; } = new KryptonPaletteRibbonQATMinibar();
        public PaletteRibbonBack RibbonQATOverflow { get; } = new PaletteRibbonBack();
        public KryptonPaletteRibbonTab RibbonTab { get; } = new KryptonPaletteRibbonTab();
    }
}
