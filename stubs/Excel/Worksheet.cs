// Stands in for Excel's Worksheet and Range: cells of a sheet held by ClosedXML, read and written
// by value and by their shown text. See Application.cs.
using System;
using System.Globalization;
using ClosedXML.Excel;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>A worksheet, as the interop names it.</summary>
    public interface _Worksheet
    {
        string Name { get; set; }
        Range Cells { get; }
        Range UsedRange { get; }
        Range Range(object Cell1, object Cell2 = null);
    }

    public class Worksheet : _Worksheet
    {
        internal Worksheet(IXLWorksheet sheet)
        {
            Sheet = sheet;
        }

        internal IXLWorksheet Sheet { get; }

        public string Name
        {
            get { return Sheet.Name; }
            set { Sheet.Name = value; }
        }

        /// <summary>Every cell of the sheet; Cells(row, column) is one cell.</summary>
        public Range Cells
        {
            get { return new Range(this, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, RangeKind.Cells); }
        }

        /// <summary>From the first used cell to the last; A1 on an empty sheet.</summary>
        public Range UsedRange
        {
            get
            {
                var used = Sheet.RangeUsed();
                if (used == null) return new Range(this, 1, 1, 1, 1, RangeKind.Cells);
                var a = used.RangeAddress;
                return new Range(this, a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber, RangeKind.Cells);
            }
        }

        /// <summary>A range by address ("A1", "A1:C3") or by its two corners (addresses or Ranges).</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            var first = Corner(Cell1);
            var last = Workbook.Given(Cell2) ? Corner(Cell2) : first;
            return new Range(this, Math.Min(first.r1, last.r1), Math.Min(first.c1, last.c1), Math.Max(first.r2, last.r2), Math.Max(first.c2, last.c2), RangeKind.Cells);
        }

        private (int r1, int c1, int r2, int c2) Corner(object cell)
        {
            if (cell is Range range) return (range.FirstRow, range.FirstColumn, range.LastRow, range.LastColumn);
            var a = Sheet.Range(Convert.ToString(cell, CultureInfo.InvariantCulture)).RangeAddress;
            return (a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber);
        }
    }

    internal enum RangeKind
    {
        Cells,
        Rows,
        Columns,
    }

    /// <summary>
    /// A block of cells. Seen as Cells, Rows or Columns, which decides what Count counts and what
    /// one index picks.
    /// </summary>
    public class Range
    {
        private readonly Worksheet sheet;
        private readonly RangeKind kind;

        internal Range(Worksheet sheet, int firstRow, int firstColumn, int lastRow, int lastColumn, RangeKind kind)
        {
            this.sheet = sheet;
            FirstRow = firstRow;
            FirstColumn = firstColumn;
            LastRow = lastRow;
            LastColumn = lastColumn;
            this.kind = kind;
        }

        internal int FirstRow { get; }
        internal int FirstColumn { get; }
        internal int LastRow { get; }
        internal int LastColumn { get; }

        public Range Rows
        {
            get { return new Range(sheet, FirstRow, FirstColumn, LastRow, LastColumn, RangeKind.Rows); }
        }

        public Range Columns
        {
            get { return new Range(sheet, FirstRow, FirstColumn, LastRow, LastColumn, RangeKind.Columns); }
        }

        public int Count
        {
            get
            {
                int rows = LastRow - FirstRow + 1, columns = LastColumn - FirstColumn + 1;
                return kind == RangeKind.Rows ? rows : kind == RangeKind.Columns ? columns : rows * columns;
            }
        }

        /// <summary>
        /// With two indexes, the cell at that row and column (from 1, counted from the range's
        /// corner; a column may be a letter). With one, the row, the column or the cell at that
        /// place, as the range is seen. Setting it sets that range's value, as in
        /// Cells(row, column) = value.
        /// </summary>
        public object this[object RowIndex, object ColumnIndex = null]
        {
            get { return At(RowIndex, ColumnIndex); }
            set
            {
                var other = value as Range;
                At(RowIndex, ColumnIndex).Value = other != null ? other.Value : value;
            }
        }

        private Range At(object RowIndex, object ColumnIndex)
        {
            if (Workbook.Given(ColumnIndex))
            {
                int r = FirstRow + Convert.ToInt32(RowIndex) - 1;
                int c = FirstColumn + ColumnOf(ColumnIndex) - 1;
                return new Range(sheet, r, c, r, c, RangeKind.Cells);
            }
            int i = Convert.ToInt32(RowIndex);
            switch (kind)
            {
                case RangeKind.Rows:
                    return new Range(sheet, FirstRow + i - 1, FirstColumn, FirstRow + i - 1, LastColumn, RangeKind.Cells);
                case RangeKind.Columns:
                    return new Range(sheet, FirstRow, FirstColumn + i - 1, LastRow, FirstColumn + i - 1, RangeKind.Cells);
                default:
                    int width = LastColumn - FirstColumn + 1;
                    int row = FirstRow + (i - 1) / width, column = FirstColumn + (i - 1) % width;
                    return new Range(sheet, row, column, row, column, RangeKind.Cells);
            }
        }

        private static int ColumnOf(object column)
        {
            if (column is string letters && letters.Length > 0 && !char.IsDigit(letters[0])) return XLHelper.GetColumnNumberFromLetter(letters);
            return Convert.ToInt32(column);
        }

        private IXLCell TopLeft
        {
            get { return sheet.Sheet.Cell(FirstRow, FirstColumn); }
        }

        private bool IsOneCell
        {
            get { return FirstRow == LastRow && FirstColumn == LastColumn; }
        }

        /// <summary>
        /// The value: of one cell a number (Double), text, Boolean or Date, Nothing when empty; of
        /// more cells a two-dimensional array from 1. Setting it gives every cell the value, or
        /// each cell its place in a two-dimensional array.
        /// </summary>
        public object Value
        {
            get { return Read(false); }
            set { Assign(value); }
        }

        /// <summary>As Value, with dates as serial numbers.</summary>
        public object Value2
        {
            get { return Read(true); }
            set { Assign(value); }
        }

        /// <summary>The text the cell shows (the first cell of a larger range).</summary>
        public object Text
        {
            get { return TopLeft.GetFormattedString(); }
        }

        private object Read(bool serialDates)
        {
            if (IsOneCell) return ValueOf(TopLeft, serialDates);
            var values = Array.CreateInstance(typeof(object), new[] { LastRow - FirstRow + 1, LastColumn - FirstColumn + 1 }, new[] { 1, 1 });
            for (int r = FirstRow; r <= LastRow; r++)
                for (int c = FirstColumn; c <= LastColumn; c++)
                    values.SetValue(ValueOf(sheet.Sheet.Cell(r, c), serialDates), r - FirstRow + 1, c - FirstColumn + 1);
            return values;
        }

        private static object ValueOf(IXLCell cell, bool serialDates)
        {
            var v = cell.Value;
            switch (v.Type)
            {
                case XLDataType.Blank: return null;
                case XLDataType.Boolean: return v.GetBoolean();
                case XLDataType.Number: return v.GetNumber();
                case XLDataType.Text: return v.GetText();
                case XLDataType.DateTime: return serialDates ? (object)v.GetDateTime().ToOADate() : v.GetDateTime();
                case XLDataType.TimeSpan: return serialDates ? (object)v.GetTimeSpan().TotalDays : v.GetTimeSpan();
                default: return cell.GetFormattedString();
            }
        }

        private void Assign(object value)
        {
            if (value is Array array && array.Rank == 2)
            {
                int rowBase = array.GetLowerBound(0), columnBase = array.GetLowerBound(1);
                for (int r = 0; r < array.GetLength(0) && FirstRow + r <= LastRow; r++)
                    for (int c = 0; c < array.GetLength(1) && FirstColumn + c <= LastColumn; c++)
                        SetCell(sheet.Sheet.Cell(FirstRow + r, FirstColumn + c), array.GetValue(rowBase + r, columnBase + c));
                return;
            }
            for (int r = FirstRow; r <= LastRow; r++)
                for (int c = FirstColumn; c <= LastColumn; c++)
                    SetCell(sheet.Sheet.Cell(r, c), value);
        }

        /// <summary>Puts a .NET value in a cell: numbers, text, Booleans and dates as such; Nothing empties it.</summary>
        internal static void SetCell(IXLCell cell, object value)
        {
            if (value == null || value is DBNull) cell.Value = Blank.Value;
            else if (value is string s) cell.Value = s;
            else if (value is bool b) cell.Value = b;
            else if (value is DateTime d) cell.Value = d;
            else if (value is TimeSpan t) cell.Value = t;
            else if (value is IConvertible && IsNumber(value)) cell.Value = Convert.ToDouble(value, CultureInfo.InvariantCulture);
            else cell.Value = Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        private static bool IsNumber(object value)
        {
            switch (Type.GetTypeCode(value.GetType()))
            {
                case TypeCode.Byte: case TypeCode.SByte: case TypeCode.Int16: case TypeCode.UInt16:
                case TypeCode.Int32: case TypeCode.UInt32: case TypeCode.Int64: case TypeCode.UInt64:
                case TypeCode.Single: case TypeCode.Double: case TypeCode.Decimal:
                    return true;
                default:
                    return false;
            }
        }
    }
}
