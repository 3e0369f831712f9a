// Part of the stand-in for the PrintCell ActiveX control (see PrintCell.cs): the grid model.
// Rows and columns, cells, merged ranges and the lines drawn on cell edges.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace PrintCellStandIn
{
    /// <summary>A rectangle of cells, first and last row and column included.</summary>
    internal struct Range
    {
        public int R1, C1, R2, C2;

        public Range(int r1, int c1, int r2, int c2)
        {
            R1 = Math.Min(r1, r2); R2 = Math.Max(r1, r2);
            C1 = Math.Min(c1, c2); C2 = Math.Max(c1, c2);
        }

        public bool Contains(int r, int c) => r >= R1 && r <= R2 && c >= C1 && c <= C2;

        public bool Intersects(Range o) => R1 <= o.R2 && o.R1 <= R2 && C1 <= o.C2 && o.C1 <= C2;
    }

    /// <summary>A line on one edge of a cell: VB draw style (0 solid ... 4 dash-dot-dot), width in pixels, OLE colour.</summary>
    internal sealed class Line
    {
        public short Style, Width;
        public int Color;
    }

    internal sealed class Cell
    {
        public string Text = "", ExtraText = "";
        // Alignment codes 0-8: horizontal = code / 3 (left, centre, right), vertical = code % 3 (top, centre, bottom).
        public short Align, ExtraAlign, PictureAlign = 1;
        public string FontName;
        public float FontSize;
        public FontStyle? Style;
        public int? ForeColor, BackColor;
        public Image Picture;
        public Line Left, Top, Right, Bottom;
    }

    internal sealed class Grid
    {
        private readonly List<List<Cell>> cells = new List<List<Cell>>();
        private readonly List<float> rowHeights = new List<float>();
        private readonly List<float> colWidths = new List<float>();
        public readonly List<Range> Merges = new List<Range>();

        // Twips. A row or column whose size was never set follows these.
        public float DefaultRowHeight = 300, DefaultColWidth = 900;

        public int Rows => cells.Count;
        public int Cols { get; private set; }

        public Cell this[int r, int c] => cells[r][c];

        public bool HasRow(int r) => r >= 0 && r < Rows;
        public bool HasCol(int c) => c >= 0 && c < Cols;
        public bool Has(int r, int c) => HasRow(r) && HasCol(c);
        public bool Has(Range g) => Has(g.R1, g.C1) && Has(g.R2, g.C2);

        public float RowHeight(int r) => rowHeights[r] < 0 ? DefaultRowHeight : rowHeights[r];
        public float ColWidth(int c) => colWidths[c] < 0 ? DefaultColWidth : colWidths[c];
        public void SetRowHeight(int r, float h) => rowHeights[r] = h;
        public void SetColWidth(int c, float w) => colWidths[c] = w;

        public void SetRows(int n)
        {
            if (n > Rows) InsertRows(Rows, n - Rows); else DeleteRows(n, Rows - n);
        }

        public void SetCols(int n)
        {
            if (n > Cols) InsertCols(Cols, n - Cols); else DeleteCols(n, Cols - n);
        }

        public void InsertRows(int at, int n)
        {
            for (int i = 0; i < n; i++)
            {
                var row = new List<Cell>();
                for (int c = 0; c < Cols; c++) row.Add(new Cell());
                cells.Insert(at, row);
                rowHeights.Insert(at, -1);
            }
            Shift(m => m.R2 < at ? m : m.R1 >= at ? new Range(m.R1 + n, m.C1, m.R2 + n, m.C2) : new Range(m.R1, m.C1, m.R2 + n, m.C2));
        }

        public void InsertCols(int at, int n)
        {
            for (int i = 0; i < n; i++)
            {
                foreach (var row in cells) row.Insert(at, new Cell());
                colWidths.Insert(at, -1);
            }
            Cols += n;
            Shift(m => m.C2 < at ? m : m.C1 >= at ? new Range(m.R1, m.C1 + n, m.R2, m.C2 + n) : new Range(m.R1, m.C1, m.R2, m.C2 + n));
        }

        public void DeleteRows(int from, int n)
        {
            n = Math.Min(n, Rows - from);
            if (n <= 0) return;
            cells.RemoveRange(from, n);
            rowHeights.RemoveRange(from, n);
            Merges.RemoveAll(m => m.R2 >= from && m.R1 < from + n);
            Shift(m => m.R1 >= from + n ? new Range(m.R1 - n, m.C1, m.R2 - n, m.C2) : m);
        }

        public void DeleteCols(int from, int n)
        {
            n = Math.Min(n, Cols - from);
            if (n <= 0) return;
            foreach (var row in cells) row.RemoveRange(from, n);
            colWidths.RemoveRange(from, n);
            Cols -= n;
            Merges.RemoveAll(m => m.C2 >= from && m.C1 < from + n);
            Shift(m => m.C1 >= from + n ? new Range(m.R1, m.C1 - n, m.R2, m.C2 - n) : m);
        }

        private void Shift(Func<Range, Range> move)
        {
            for (int i = 0; i < Merges.Count; i++) Merges[i] = move(Merges[i]);
        }

        /// <summary>A new merge replaces every merge it overlaps.</summary>
        public void Merge(Range g)
        {
            Merges.RemoveAll(m => m.Intersects(g));
            if (g.R1 != g.R2 || g.C1 != g.C2) Merges.Add(g);
        }

        public Range? MergeAt(int r, int c)
        {
            foreach (var m in Merges) if (m.Contains(r, c)) return m;
            return null;
        }

        /// <summary>True when both cells lie in one merged range, so no line runs between them.</summary>
        public bool SameMerge(int r1, int c1, int r2, int c2)
        {
            var m = MergeAt(r1, c1);
            return m.HasValue && m.Value.Contains(r2, c2);
        }

        public void SetLines(Range g, Line line)
        {
            for (int r = g.R1; r <= g.R2; r++)
                for (int c = g.C1; c <= g.C2; c++)
                {
                    var cell = cells[r][c];
                    cell.Left = cell.Top = cell.Right = cell.Bottom = line;
                }
        }

        /// <summary>The line on the left edge of (r, c), from that cell or its left neighbour.</summary>
        public Line LeftLine(int r, int c) => cells[r][c].Left ?? (c > 0 ? cells[r][c - 1].Right : null);
        public Line TopLine(int r, int c) => cells[r][c].Top ?? (r > 0 ? cells[r - 1][c].Bottom : null);
        public Line RightLine(int r, int c) => cells[r][c].Right ?? (c + 1 < Cols ? cells[r][c + 1].Left : null);
        public Line BottomLine(int r, int c) => cells[r][c].Bottom ?? (r + 1 < Rows ? cells[r + 1][c].Top : null);

        /// <summary>Empties every cell and undoes the merges; the rows, columns and their sizes stay.</summary>
        public void Clear()
        {
            foreach (var row in cells)
                for (int c = 0; c < row.Count; c++) row[c] = new Cell();
            Merges.Clear();
        }
    }
}
