// Part of the stand-in for the PrintCell ActiveX control (see PrintCell.cs): lays the grid out on
// pages and draws a page. Rows or columns that don't fit go on further pages, row bands first.
// Everything is measured in twips and scaled to the resolution asked for.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace PrintCellStandIn
{
    /// <summary>The rows and columns one page shows (first included, last excluded).</summary>
    internal sealed class PageInfo
    {
        public int Row0, Row1, Col0, Col1;
        public bool TopHeader;
    }

    internal sealed class PageRenderer
    {
        // Size of the row-number column and the column-number row, in twips.
        private const float LeftHeaderWidth = 600, TopHeaderHeight = 300, Padding = 30;

        private readonly PrintCell pc;
        private readonly Grid grid;
        public readonly List<PageInfo> Pages = new List<PageInfo>();
        private float scale;

        public PageRenderer(PrintCell printCell)
        {
            pc = printCell;
            grid = printCell.Grid;
            Paginate();
        }

        private float AreaWidth => pc.PageSize.Width - pc.MarginLeft - pc.MarginRight;
        private float AreaHeight => pc.PageSize.Height - pc.MarginTop - pc.MarginBottom;
        private float HeaderWidth => pc.ShowLeftHeader ? LeftHeaderWidth : 0;

        private void Paginate()
        {
            var colBands = new List<int> { 0 };
            float w = HeaderWidth;
            for (int c = 0; c < grid.Cols; c++)
            {
                if (c > colBands[colBands.Count - 1] && w + grid.ColWidth(c) > AreaWidth)
                {
                    colBands.Add(c);
                    w = HeaderWidth;
                }
                w += grid.ColWidth(c);
            }
            colBands.Add(grid.Cols);

            int r = 0;
            do
            {
                bool top = pc.ShowTopHeader && (r == 0 || pc.ShowTopHeaderAlway);
                float h = top ? TopHeaderHeight : 0;
                int r0 = r;
                while (r < grid.Rows && (r == r0 || h + grid.RowHeight(r) <= AreaHeight)) h += grid.RowHeight(r++);
                for (int b = 0; b + 1 < colBands.Count; b++)
                    Pages.Add(new PageInfo { Row0 = r0, Row1 = r, Col0 = colBands[b], Col1 = colBands[b + 1], TopHeader = top });
            } while (r < grid.Rows);
        }

        /// <summary>Draws page index (from 0) on a new bitmap at dpi dots per inch.</summary>
        public Bitmap Render(int index, float dpi)
        {
            scale = dpi / 1440f;
            var bitmap = new Bitmap((int)Math.Ceiling(pc.PageSize.Width * scale), (int)Math.Ceiling(pc.PageSize.Height * scale));
            using (var g = Graphics.FromImage(bitmap))
            {
                g.ScaleTransform(scale, scale);
                g.Clear(Ole(pc.PaperBackColor));
                Draw(g, Pages[index], index + 1);
            }
            return bitmap;
        }

        private static Color Ole(long color) => ColorTranslator.FromOle(unchecked((int)color));

        private void Draw(Graphics g, PageInfo p, int pageNo)
        {
            float headerHeight = p.TopHeader ? TopHeaderHeight : 0;
            float width = HeaderWidth, height = headerHeight;
            for (int c = p.Col0; c < p.Col1; c++) width += grid.ColWidth(c);
            for (int r = p.Row0; r < p.Row1; r++) height += grid.RowHeight(r);
            float x0 = pc.MarginLeft + (pc.WidthCenter ? Math.Max(0, (AreaWidth - width) / 2) : 0);
            float y0 = pc.MarginTop + (pc.HeightCenter ? Math.Max(0, (AreaHeight - height) / 2) : 0);
            float gx = x0 + HeaderWidth, gy = y0 + headerHeight;

            // Left edge of column c and top edge of row r, also for those off this page.
            float X(int c)
            {
                float x = gx;
                for (int k = p.Col0; k < c; k++) x += grid.ColWidth(k);
                for (int k = c; k < p.Col0; k++) x -= grid.ColWidth(k);
                return x;
            }
            float Y(int r)
            {
                float y = gy;
                for (int k = p.Row0; k < r; k++) y += grid.RowHeight(k);
                for (int k = r; k < p.Row0; k++) y -= grid.RowHeight(k);
                return y;
            }
            RectangleF Box(int r1, int c1, int r2, int c2) => RectangleF.FromLTRB(X(c1), Y(r1), X(c2 + 1), Y(r2 + 1));

            using (var headerPen = new Pen(Color.Gray, 15))
            using (var headerBack = new SolidBrush(Color.Gainsboro))
            {
                for (int c = p.Col0; c < p.Col1 && p.TopHeader; c++)
                    DrawHeaderCell(g, RectangleF.FromLTRB(X(c), y0, X(c + 1), gy), (c + 1).ToString(), headerPen, headerBack);
                for (int r = p.Row0; r < p.Row1 && pc.ShowLeftHeader; r++)
                    DrawHeaderCell(g, RectangleF.FromLTRB(x0, Y(r), gx, Y(r + 1)), (r + 1).ToString(), headerPen, headerBack);
            }

            var clip = RectangleF.FromLTRB(gx, gy, X(p.Col1), Y(p.Row1));
            g.SetClip(clip);
            var done = new HashSet<Range>();
            for (int r = p.Row0; r < p.Row1; r++)
                for (int c = p.Col0; c < p.Col1; c++)
                {
                    var m = grid.MergeAt(r, c);
                    if (m == null) DrawCell(g, grid[r, c], Box(r, c, r, c));
                    else if (done.Add(m.Value)) DrawCell(g, grid[m.Value.R1, m.Value.C1], Box(m.Value.R1, m.Value.C1, m.Value.R2, m.Value.C2));
                }

            g.ResetClip();

            if (pc.ShowGrid)
                using (var pen = new Pen(Ole(pc.DefaultBoderColor), 15))
                    DrawLines(g, p, X, Y, (r, c, side) => pen);
            var pens = new Dictionary<Line, Pen>();
            DrawLines(g, p, X, Y, (r, c, side) =>
            {
                var line = side == 0 ? grid.LeftLine(r, c) : side == 1 ? grid.TopLine(r, c) : side == 2 ? grid.RightLine(r, c) : grid.BottomLine(r, c);
                if (line == null || line.Style == 5) return null;
                if (!pens.TryGetValue(line, out var pen))
                    pens[line] = pen = new Pen(Ole(line.Color), line.Width * 15) { DashStyle = line.Style >= 1 && line.Style <= 4 ? (DashStyle)line.Style : DashStyle.Solid };
                return pen;
            });
            foreach (var pen in pens.Values) pen.Dispose();

            DrawPageTexts(g, pc.Headers, new RectangleF(pc.MarginLeft, 0, AreaWidth, pc.MarginTop), pageNo);
            DrawPageTexts(g, pc.Footers, new RectangleF(pc.MarginLeft, pc.PageSize.Height - pc.MarginBottom, AreaWidth, pc.MarginBottom), pageNo);
        }

        /// <summary>
        /// Draws each cell edge on the page that pen gives a pen for (side 0 left, 1 top, 2 right,
        /// 3 bottom); no line runs inside a merged range. Right and bottom edges are drawn only at
        /// the page's last column and row, since the next cell's left and top edges are the same lines.
        /// </summary>
        private void DrawLines(Graphics g, PageInfo p, Func<int, float> X, Func<int, float> Y, Func<int, int, int, Pen> pen)
        {
            for (int r = p.Row0; r < p.Row1; r++)
                for (int c = p.Col0; c < p.Col1; c++)
                {
                    float x1 = X(c), y1 = Y(r), x2 = X(c + 1), y2 = Y(r + 1);
                    Pen line;
                    if ((c == 0 || !grid.SameMerge(r, c, r, c - 1)) && (line = pen(r, c, 0)) != null) g.DrawLine(line, x1, y1, x1, y2);
                    if ((r == 0 || !grid.SameMerge(r, c, r - 1, c)) && (line = pen(r, c, 1)) != null) g.DrawLine(line, x1, y1, x2, y1);
                    if (c == p.Col1 - 1 && (c + 1 == grid.Cols || !grid.SameMerge(r, c, r, c + 1)) && (line = pen(r, c, 2)) != null) g.DrawLine(line, x2, y1, x2, y2);
                    if (r == p.Row1 - 1 && (r + 1 == grid.Rows || !grid.SameMerge(r, c, r + 1, c)) && (line = pen(r, c, 3)) != null) g.DrawLine(line, x1, y2, x2, y2);
                }
        }

        private void DrawHeaderCell(Graphics g, RectangleF box, string text, Pen pen, Brush back)
        {
            g.FillRectangle(back, box);
            g.DrawRectangle(pen, box.X, box.Y, box.Width, box.Height);
            using (var font = MakeFont(pc.FontName, pc.FontSize, FontStyle.Regular))
                DrawText(g, text, font, Brushes.Black, box, 4);
        }

        private void DrawCell(Graphics g, Cell cell, RectangleF box)
        {
            using (var back = new SolidBrush(Ole(cell.BackColor ?? (long)pc.DefaultBackColor)))
                g.FillRectangle(back, box);
            var inner = RectangleF.Inflate(box, -Padding, -Padding);
            if (cell.Picture != null)
            {
                // The picture keeps its size at 96 dots per inch, shrunk to fit the cell.
                float w = cell.Picture.Width * 15f, h = cell.Picture.Height * 15f;
                float fit = Math.Min(1, Math.Min(inner.Width / w, inner.Height / h));
                w *= fit; h *= fit;
                int align = cell.PictureAlign >= 0 && cell.PictureAlign <= 8 ? cell.PictureAlign : 0;
                float x = inner.X + (inner.Width - w) * (align / 3) / 2, y = inner.Y + (inner.Height - h) * (align % 3) / 2;
                g.DrawImage(cell.Picture, x, y, w, h);
            }
            using (var font = MakeFont(cell.FontName ?? pc.FontName, cell.FontSize > 0 ? cell.FontSize : pc.FontSize, cell.Style ?? pc.FontStyle))
            using (var fore = new SolidBrush(Ole(cell.ForeColor ?? 0)))
            {
                DrawText(g, cell.Text, font, fore, inner, cell.Align);
                DrawText(g, cell.ExtraText, font, fore, inner, cell.ExtraAlign);
            }
        }

        /// <summary>
        /// Text is drawn in device pixels: Mono's GDI+ drops a string with an empty line when the
        /// page's scale is applied.
        /// </summary>
        private void DrawText(Graphics g, string text, Font font, Brush brush, RectangleF box, short align)
        {
            if (string.IsNullOrEmpty(text)) return;
            var transform = g.Transform;
            g.ResetTransform();
            using (var format = Format(align))
            {
                if (!pc.WordWrap) format.FormatFlags |= StringFormatFlags.NoWrap;
                g.DrawString(text.Replace("\r\n", "\n"), font, brush, new RectangleF(box.X * scale, box.Y * scale, box.Width * scale, box.Height * scale), format);
            }
            g.Transform = transform;
        }

        private void DrawPageTexts(Graphics g, Dictionary<string, PageText> texts, RectangleF box, int pageNo)
        {
            foreach (var entry in texts)
            {
                var t = entry.Value;
                string text = t.Text.Replace("&P", pageNo.ToString()).Replace("&S", Pages.Count.ToString()).Replace("&D", DateTime.Today.ToShortDateString());
                using (var font = MakeFont(t.FontName, t.FontSize, t.Style))
                using (var brush = new SolidBrush(Ole(t.ForeColor)))
                    DrawText(g, text, font, brush, box, (short)(entry.Key == "L" ? 1 : entry.Key == "C" ? 4 : 7));
            }
        }

        /// <summary>A font of size points, in device pixels.</summary>
        private Font MakeFont(string name, float size, FontStyle style) => new Font(name, size * 20 * scale, style, GraphicsUnit.Pixel);

        /// <summary>Alignment codes 0-8: horizontal = code / 3, vertical = code % 3 (near, centre, far).</summary>
        private static StringFormat Format(int align)
        {
            if (align < 0 || align > 8) align = 0;
            return new StringFormat { Alignment = (StringAlignment)(align / 3), LineAlignment = (StringAlignment)(align % 3) };
        }
    }
}
