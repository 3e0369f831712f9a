// Stand-in for the PrintCell ActiveX control. The real control is a COM component that needs
// Windows and can't be had here. Off Windows, AxPrintLib.AxPrintCell creates this class by its
// ProgID "PrintLib.PrintCell" and forwards every _PrintCell call to it. It keeps the grid and the
// page setup, draws the pages itself (PageRenderer), shows them in its own preview window
// (PreviewForm) and prints them to the PNG printer stand-in (PngPrinter).
// Results: 0 when done, -1 when nothing was changed: an index outside the grid, a picture file that
// can't be read, or a COM picture, which can't be made here. Register is the licence check of a
// licence server that can't be had: it always refuses.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using PrintLib;

namespace PrintCellStandIn
{
    /// <summary>Text of a header or footer, with its font.</summary>
    internal sealed class PageText
    {
        public string Text, FontName;
        public short FontSize;
        public int ForeColor;
        public FontStyle Style;
    }

    [ComVisible(true), ProgId("PrintLib.PrintCell")]
    public class PrintCell : _PrintCell
    {
        internal const int Done = 0, Failed = -1;

        internal readonly Grid Grid = new Grid();
        internal readonly Image[] ToolBarPictures = new Image[5];
        internal readonly bool[] ToolBarEnabled = { true, true, true, true, true };
        internal readonly Image[] TabPictures = new Image[3];
        internal readonly bool[] TabEnabled = { true, true, true };
        internal readonly Dictionary<string, PageText> Headers = new Dictionary<string, PageText>();
        internal readonly Dictionary<string, PageText> Footers = new Dictionary<string, PageText>();

        // Page setup in twips; the unit only changes what callers pass and read.
        internal float MarginLeft = 567, MarginTop = 567, MarginRight = 567, MarginBottom = 567;
        private float paperWidth = 11906, paperHeight = 16838;
        private intPaperSize paperSize = intPaperSize.A4;
        private intUnit unit = intUnit.Millimeter;
        internal string FontName = "Arial";
        internal float FontSize = 9;
        internal FontStyle FontStyle = FontStyle.Regular;

        private static readonly float[] TwipsPerUnit = { 1440f, 1440f / 25.4f, 1440f / 2.54f, 1f };
        // Width and height in twips of intPaperSize A4 ... Letter.
        private static readonly float[,] PaperSizes =
        {
            { 11906, 16838 }, { 8391, 11906 }, { 10319, 14572 }, { 5940, 13680 }, { 6236, 12472 }, { 12240, 20160 }, { 12240, 15840 }
        };

        private float K => TwipsPerUnit[(int)unit];

        /// <summary>A length in twips, in the current unit.</summary>
        internal double InUnit(float twips) => Math.Round(twips / K, 2);

        /// <summary>The page as laid out: the paper turned when the orientation is Horizontal.</summary>
        internal SizeF PageSize => Orientation == intOrientation.Horizontal ? new SizeF(paperHeight, paperWidth) : new SizeF(paperWidth, paperHeight);

        /// <summary>Fills the interface's vtable gap, which Mono wants implemented; never called.</summary>
        public virtual void _VtblGap7_482() { }

        public bool PreView(short intSetting = 1)
        {
            using (var form = new PreviewForm(this)) form.ShowDialog();
            return true;
        }

        public bool Printing()
        {
            var renderer = new PageRenderer(this);
            string folder = PngPrinter.Print(renderer.Pages.Count, i => renderer.Render(i, 150));
            MessageBox.Show(renderer.Pages.Count + " page(s) printed to " + folder, "PrintCell");
            return true;
        }

        public int SetBorder(float sngLeft, float sngTop, float sngRight, float sngBottom)
        {
            if (sngLeft < 0 || sngTop < 0 || sngRight < 0 || sngBottom < 0) return Failed;
            MarginLeft = sngLeft * K; MarginTop = sngTop * K; MarginRight = sngRight * K; MarginBottom = sngBottom * K;
            return Done;
        }

        public int SetHeader(string strValue, string strTag = "L", string Fontname = "Arial", short FontSize = 9, int ForeColor = 0, bool FontBold = false, bool FontItalic = false, bool FontUnderline = false, bool FontStrikethru = false)
            => SetPageText(Headers, strValue, strTag, Fontname, FontSize, ForeColor, FontBold, FontItalic, FontUnderline, FontStrikethru);

        public int SetFooter(string strValue, string strTag = "L", string Fontname = "Arial", short FontSize = 9, int ForeColor = 0, bool FontBold = false, bool FontItalic = false, bool FontUnderline = false, bool FontStrikethru = false)
            => SetPageText(Footers, strValue, strTag, Fontname, FontSize, ForeColor, FontBold, FontItalic, FontUnderline, FontStrikethru);

        private static int SetPageText(Dictionary<string, PageText> texts, string value, string tag, string fontName, short fontSize, int foreColor, bool bold, bool italic, bool underline, bool strikethru)
        {
            tag = string.IsNullOrEmpty(tag) ? "L" : tag.ToUpperInvariant();
            if (tag != "L" && tag != "C" && tag != "R") return Failed;
            texts[tag] = new PageText
            {
                Text = value ?? "",
                FontName = string.IsNullOrEmpty(fontName) ? "Arial" : fontName,
                FontSize = fontSize > 0 ? fontSize : (short)9,
                ForeColor = foreColor,
                Style = Style(bold, italic, underline, strikethru)
            };
            return Done;
        }

        private static FontStyle Style(bool bold, bool italic, bool underline, bool strikethru)
            => (bold ? FontStyle.Bold : 0) | (italic ? FontStyle.Italic : 0) | (underline ? FontStyle.Underline : 0) | (strikethru ? FontStyle.Strikeout : 0);

        public bool Register(string strName, string strUserId, string strpassword, short intLicense = 0) => false;

        public object About()
        {
            using (var form = new AboutForm()) form.ShowDialog();
            return null;
        }

        public int SetRows(int lngRows)
        {
            if (lngRows < 0) return Failed;
            Grid.SetRows(lngRows);
            return Done;
        }

        public int GetRows() => Grid.Rows;

        public int SetCols(int lngCols)
        {
            if (lngCols < 0) return Failed;
            Grid.SetCols(lngCols);
            return Done;
        }

        public int GetCols() => Grid.Cols;

        public int InsertRows(int lngCurrentRow = 1, short intInsertRows = 1, bool blIsAppendEnd = false)
        {
            int at = blIsAppendEnd ? Grid.Rows : lngCurrentRow;
            if (at < 0 || at > Grid.Rows || intInsertRows < 0) return Failed;
            Grid.InsertRows(at, intInsertRows);
            return Done;
        }

        public int InsertCols(int lngCurrentCol = 1, short intInsertCols = 1, bool blIsAppendEnd = false)
        {
            int at = blIsAppendEnd ? Grid.Cols : lngCurrentCol;
            if (at < 0 || at > Grid.Cols || intInsertCols < 0) return Failed;
            Grid.InsertCols(at, intInsertCols);
            return Done;
        }

        public int DeleteRow(int lngFromRow, int lngDeleteRows)
        {
            if (!Grid.HasRow(lngFromRow) || lngDeleteRows < 0) return Failed;
            Grid.DeleteRows(lngFromRow, lngDeleteRows);
            return Done;
        }

        public int DeleteCol(int lngFromCol, int lngDeleteCols)
        {
            if (!Grid.HasCol(lngFromCol) || lngDeleteCols < 0) return Failed;
            Grid.DeleteCols(lngFromCol, lngDeleteCols);
            return Done;
        }

        public int SetRowHeight(int lngRow, float sngHeight)
        {
            if (!Grid.HasRow(lngRow) || sngHeight < 0) return Failed;
            Grid.SetRowHeight(lngRow, sngHeight);
            return Done;
        }

        public int SetColWidth(int lngCol, float sngWidth)
        {
            if (!Grid.HasCol(lngCol) || sngWidth < 0) return Failed;
            Grid.SetColWidth(lngCol, sngWidth);
            return Done;
        }

        public float GetRowHeight(int lngRow) => Grid.HasRow(lngRow) ? Grid.RowHeight(lngRow) : Failed;

        public float GetColWidth(int lngCol) => Grid.HasCol(lngCol) ? Grid.ColWidth(lngCol) : Failed;

        /// <summary>Runs change on the cell when it is in the grid.</summary>
        private int OnCell(int row, int col, Action<Cell> change)
        {
            if (!Grid.Has(row, col)) return Failed;
            change(Grid[row, col]);
            return Done;
        }

        private int OnRow(int row, Action<Cell> change)
        {
            if (!Grid.HasRow(row)) return Failed;
            for (int c = 0; c < Grid.Cols; c++) change(Grid[row, c]);
            return Done;
        }

        private int OnCol(int col, Action<Cell> change)
        {
            if (!Grid.HasCol(col)) return Failed;
            for (int r = 0; r < Grid.Rows; r++) change(Grid[r, col]);
            return Done;
        }

        public int SetCellText(int lngRow, int lngCol, string strCellText, short intCellAlligment)
            => OnCell(lngRow, lngCol, c => { c.Text = strCellText ?? ""; c.Align = intCellAlligment; });

        public string GetCellText(int lngRow, int lngCol) => Grid.Has(lngRow, lngCol) ? Grid[lngRow, lngCol].Text : null;

        public int SetCellExtraText(int lngRow, int lngCol, string strCellExtraText, short intCellAlligment)
            => OnCell(lngRow, lngCol, c => { c.ExtraText = strCellExtraText ?? ""; c.ExtraAlign = intCellAlligment; });

        public string GetCellExtraText(int lngRow, int lngCol) => Grid.Has(lngRow, lngCol) ? Grid[lngRow, lngCol].ExtraText : null;

        public int SetCellPicture(int lngRow, int lngCol, stdole.StdPicture udtPicture, short intAlliment = 1) => Failed;

        public int SetCellPictureFile(int lngRow, int lngCol, string strPictureFile, short intAlliment = 1)
        {
            if (!Grid.Has(lngRow, lngCol)) return Failed;
            var picture = LoadPicture(strPictureFile);
            if (picture == null) return Failed;
            Grid[lngRow, lngCol].Picture = picture;
            Grid[lngRow, lngCol].PictureAlign = intAlliment;
            return Done;
        }

        /// <summary>Reads a picture file; paths arrive with backslashes. Null when it can't be read.</summary>
        internal static Image LoadPicture(string file)
        {
            try
            {
                string path = file.Replace('\\', Path.DirectorySeparatorChar);
                if (string.Equals(Path.GetExtension(path), ".ico", StringComparison.OrdinalIgnoreCase))
                    using (var icon = new Icon(path)) return icon.ToBitmap();
                using (var image = Image.FromFile(path)) return new Bitmap(image);
            }
            catch (Exception)
            {
                return null;
            }
        }

        public int SetCellPictureAllignment(int lngRow, int lngCol, short intAlliment) => OnCell(lngRow, lngCol, c => c.PictureAlign = intAlliment);

        public int SetCellAllignment(int lngRow, int lngCol, short intAlligment) => OnCell(lngRow, lngCol, c => c.Align = intAlligment);

        public short GetCellAllignment(int lngRow, int lngCol) => Grid.Has(lngRow, lngCol) ? Grid[lngRow, lngCol].Align : (short)Failed;

        public int SetColAllignment(int lngCol, short intAlligment) => OnCol(lngCol, c => c.Align = intAlligment);

        public int SetRowAllignment(int lngRow, short intAlligment) => OnRow(lngRow, c => c.Align = intAlligment);

        public int SetCellForeColor(int lngRow, int lngCol, int lngColor) => OnCell(lngRow, lngCol, c => c.ForeColor = lngColor);

        public int GetCellForeColor(int lngRow, int lngCol) => Grid.Has(lngRow, lngCol) ? Grid[lngRow, lngCol].ForeColor ?? 0 : Failed;

        public int SetCellBackColor(int lngRow, int lngCol, int lngColor) => OnCell(lngRow, lngCol, c => c.BackColor = lngColor);

        public int GetCellBackColor(int lngRow, int lngCol) => Grid.Has(lngRow, lngCol) ? Grid[lngRow, lngCol].BackColor ?? (int)DefaultBackColor : Failed;

        public int SetRowForeColor(int lngRow, int lngColor) => OnRow(lngRow, c => c.ForeColor = lngColor);

        public int SetColForeColor(int lngCol, int lngColor) => OnCol(lngCol, c => c.ForeColor = lngColor);

        public int SetRowBackColor(int lngRow, int lngColor) => OnRow(lngRow, c => c.BackColor = lngColor);

        public int SetColBackColor(int lngCol, int lngColor) => OnCol(lngCol, c => c.BackColor = lngColor);

        public int SetCellFont(int lngRow, int lngCol, string Fontname = "Arial", short FontSize = 9, int ForeColor = 0, bool FontBold = false, bool FontItalic = false, bool FontUnderline = false, bool FontStrikethru = false)
            => OnCell(lngRow, lngCol, c =>
            {
                if (!string.IsNullOrEmpty(Fontname)) c.FontName = Fontname;
                if (FontSize > 0) c.FontSize = FontSize;
                c.ForeColor = ForeColor;
                c.Style = Style(FontBold, FontItalic, FontUnderline, FontStrikethru);
            });

        public int SetCellFontName(int lngRow, int lngCol, string strFontName) => OnCell(lngRow, lngCol, c => c.FontName = strFontName);

        /// <summary>Style bits: 1 bold, 2 italic, 4 underline, 8 strikethrough.</summary>
        public int SetCellFontStyle(int lngRow, int lngCol, short intStyle) => OnCell(lngRow, lngCol, c => c.Style = (FontStyle)(intStyle & 15));

        public int SetCellFontSize(int lngRow, int lngCol, short intSize)
            => intSize <= 0 ? Failed : OnCell(lngRow, lngCol, c => c.FontSize = intSize);

        public int MergeCells(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol)
        {
            var range = new Range(lngStartRow, lngStartCol, lngEndRow, lngEndCol);
            if (!Grid.Has(range)) return Failed;
            Grid.Merge(range);
            return Done;
        }

        public int UnMergeCell(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol)
        {
            var range = new Range(lngStartRow, lngStartCol, lngEndRow, lngEndCol);
            if (!Grid.Has(range)) return Failed;
            Grid.Merges.RemoveAll(m => m.Intersects(range));
            return Done;
        }

        public object DrawGridLine(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol, short intDrawStyle = 0, short intDrawWidth = 1, int lngBoderColor = 0)
        {
            var range = new Range(lngStartRow, lngStartCol, lngEndRow, lngEndCol);
            if (!Grid.Has(range)) return Failed;
            Grid.SetLines(range, new Line { Style = intDrawStyle, Width = Math.Max((short)1, intDrawWidth), Color = lngBoderColor });
            return Done;
        }

        public int ClearGridLine(int lngStartRow, int lngStartCol, int lngEndRow, int lngEndCol)
        {
            var range = new Range(lngStartRow, lngStartCol, lngEndRow, lngEndCol);
            if (!Grid.Has(range)) return Failed;
            Grid.SetLines(range, null);
            return Done;
        }

        /// <summary>Line type 0 takes the lines off the cell's four edges; any other puts them on.</summary>
        public int SetCellBoder(int lngRow, int lngCol, short intBoderLineType = 1, short intDrawStyle = 0, short intDrawWidth = 1, int lngBoderColor = 0)
        {
            if (!Grid.Has(lngRow, lngCol)) return Failed;
            var line = intBoderLineType == 0 ? null : new Line { Style = intDrawStyle, Width = Math.Max((short)1, intDrawWidth), Color = lngBoderColor };
            Grid.SetLines(new Range(lngRow, lngCol, lngRow, lngCol), line);
            return Done;
        }

        public int SetToolBarPicture(short intIndex, stdole.StdPicture Picture) => Failed;

        public int SetToolBarPictureFile(short intIndex, string strPictureFile) => SetPicture(ToolBarPictures, intIndex, strPictureFile);

        public int SetToolBarEnabled(short intIndex, bool blEnabled) => SetEnabled(ToolBarEnabled, intIndex, blEnabled);

        public int SetTabPicture(short intIndex, stdole.StdPicture Picture) => Failed;

        public int SetTabPictureFile(short intIndex, string strPictureFile) => SetPicture(TabPictures, intIndex, strPictureFile);

        public int SetTabEnabled(short intIndex, bool blEnabled) => SetEnabled(TabEnabled, intIndex, blEnabled);

        private static int SetPicture(Image[] pictures, short index, string file)
        {
            if (index < 0 || index >= pictures.Length) return Failed;
            var picture = LoadPicture(file);
            if (picture == null) return Failed;
            pictures[index] = picture;
            return Done;
        }

        private static int SetEnabled(bool[] enabled, short index, bool value)
        {
            if (index < 0 || index >= enabled.Length) return Failed;
            enabled[index] = value;
            return Done;
        }

        /// <summary>Sets the height of the row that holds the cell.</summary>
        public int SetCellRowHeight(int lngRow, int lngCol, float sngHeight)
            => Grid.HasCol(lngCol) ? SetRowHeight(lngRow, sngHeight) : Failed;

        public int Clear()
        {
            Grid.Clear();
            return Done;
        }

        public int SetUnit(short intUnit)
        {
            if (intUnit < 0 || intUnit >= TwipsPerUnit.Length) return Failed;
            unit = (intUnit)intUnit;
            return Done;
        }

        public int SetPaperSize(short intPaperSize)
        {
            if (intPaperSize < 0 || intPaperSize > (short)PrintLib.intPaperSize.Custom) return Failed;
            paperSize = (intPaperSize)intPaperSize;
            if (paperSize != PrintLib.intPaperSize.Custom)
            {
                paperWidth = PaperSizes[intPaperSize, 0];
                paperHeight = PaperSizes[intPaperSize, 1];
            }
            return Done;
        }

        // The properties. AlwayShow and CellRowHeight are kept as given: no caller shows what
        // they change on the page.
        public bool AlwayShow { get; set; }
        public float CellRowHeight { get; set; }
        public bool WordWrap { get; set; }
        public uint PaperBackColor { get; set; } = 0xFFFFFF;
        /// <summary>The colour of the lines that ShowGrid draws.</summary>
        public uint DefaultBoderColor { get; set; } = 0xC0C0C0;
        public uint DefaultBackColor { get; set; } = 0xFFFFFF;

        /// <summary>No COM font can be made here, so this reads null; a font set is read by name, size and style.</summary>
        public stdole.StdFont DefaultFont
        {
            get => null;
            set
            {
                if (value == null) return;
                FontName = value.Name;
                FontSize = (float)value.Size;
                FontStyle = Style(value.Bold, value.Italic, value.Underline, value.Strikethrough);
            }
        }

        public bool ShowLeftHeader { get; set; }
        public bool ShowTopHeader { get; set; }
        public bool ShowGrid { get; set; }
        public bool HeightCenter { get; set; }
        public bool WidthCenter { get; set; }

        public float DefaultColWidth
        {
            get => Grid.DefaultColWidth;
            set { if (value >= 0) Grid.DefaultColWidth = value; }
        }

        public float DefaultRowHeight
        {
            get => Grid.DefaultRowHeight;
            set { if (value >= 0) Grid.DefaultRowHeight = value; }
        }

        public float PaperHeight
        {
            get => paperHeight / K;
            set { if (value > 0) { paperHeight = value * K; paperSize = PrintLib.intPaperSize.Custom; } }
        }

        public float PaperWidth
        {
            get => paperWidth / K;
            set { if (value > 0) { paperWidth = value * K; paperSize = PrintLib.intPaperSize.Custom; } }
        }

        public intOrientation Orientation { get; set; } = intOrientation.Erect;

        public intPaperSize PaperSize
        {
            get => paperSize;
            set => SetPaperSize((short)value);
        }

        public intUnit Unit
        {
            get => unit;
            set => SetUnit((short)value);
        }

        public bool ShowTopHeaderAlway { get; set; }
    }
}
