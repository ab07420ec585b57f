// Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): the form whose StateCommon
// keeps its border and caption text settings, and the combo box, built on the Windows Forms Form
// and ComboBox with only the members the program uses. The window frame and caption are the
// system's, so the border and caption settings are kept and not drawn.
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public class KryptonForm : Form
    {
        public PaletteFormRedirect StateCommon { get; } = new PaletteFormRedirect();
    }

    public class PaletteFormRedirect
    {
        public PaletteBorder Border { get; } = new PaletteBorder();
        public PaletteHeader Header { get; } = new PaletteHeader();
    }

    public class PaletteHeader
    {
        public PaletteContent Content { get; } = new PaletteContent();
    }

    public class KryptonComboBox : ComboBox
    {
    }
}
