// Stands in for Crystal Reports' CrystalDecisions.Shared: the print, export and parameter types
// that the report forms and the report classes name. No report engine stands behind them.
namespace CrystalDecisions.Shared
{
    /// <summary>Paper sizes a report's print options name.</summary>
    public enum PaperSize
    {
        DefaultPaperSize = 0,
        PaperA3 = 8,
        PaperA4 = 9,
        PaperA5 = 11,
    }

    /// <summary>Page orientation of a report's print options.</summary>
    public enum PaperOrientation
    {
        DefaultPaperOrientation = 0,
        Portrait = 1,
        Landscape = 2,
    }

    /// <summary>Direction of one sort field.</summary>
    public enum SortDirection
    {
        AscendingOrder = 0,
        DescendingOrder = 1,
    }

    /// <summary>Page margins in twips (1/1440 inch): left, top, right, bottom.</summary>
    public struct PageMargins
    {
        public int leftMargin;
        public int topMargin;
        public int rightMargin;
        public int bottomMargin;

        public PageMargins(int leftMargin, int topMargin, int rightMargin, int bottomMargin)
        {
            this.leftMargin = leftMargin;
            this.topMargin = topMargin;
            this.rightMargin = rightMargin;
            this.bottomMargin = bottomMargin;
        }
    }

    /// <summary>A parameter of a report, as its typed report classes hand it out.</summary>
    public interface IParameterField
    {
        string Name { get; }
    }

    /// <summary>File formats a report can be written in.</summary>
    public enum ExportFormatType
    {
        /// <summary>Plain text: title, parameters, then the rows as tab separated lines.</summary>
        Text = 8,
        /// <summary>Tab separated rows under a header line.</summary>
        TabSeperatedText = 9,
        /// <summary>Comma separated rows under a header line.</summary>
        CharacterSeparatedValues = 10,
    }

    /// <summary>Named by the report classes' toolbox bitmap attribute.</summary>
    public class ExportOptions
    {
    }

    /// <summary>A request that a cached report source is asked a cache key for.</summary>
    public class RequestContext
    {
    }
}
