// Part of the stand-in for the PrintCell ActiveX control (see PrintCell.cs): its windows. The
// preview shows one page under a toolbar of five buttons (0 print setup, 1 print, 2 previous page,
// 3 next page, 4 close); print setup shows the settings on three tabs (0 print, 1 appearance,
// 2 header/footer); the about box names the control. Buttons and tabs are enabled, and carry the
// pictures, as the control was told.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace PrintCellStandIn
{
    internal sealed class PreviewForm : Form
    {
        private readonly PrintCell pc;
        private readonly PageRenderer renderer;
        private readonly PictureBox page = new PictureBox { Name = "page", SizeMode = PictureBoxSizeMode.AutoSize };
        private readonly ToolStripLabel pageLabel = new ToolStripLabel();
        private int pageIndex;

        public PreviewForm(PrintCell printCell)
        {
            pc = printCell;
            renderer = new PageRenderer(printCell);
            Text = "Print preview";
            Size = new Size(880, 760);
            StartPosition = FormStartPosition.CenterScreen;
            var toolBar = new ToolStrip { Name = "toolBar", Dock = DockStyle.Top, ImageScalingSize = new Size(16, 16) };
            string[] names = { "Print setup", "Print", "Previous page", "Next page", "Close" };
            EventHandler[] clicks =
            {
                (s, e) => { using (var setup = new SetupForm(pc)) setup.ShowDialog(this); },
                (s, e) => pc.Printing(),
                (s, e) => ShowPage(pageIndex - 1),
                (s, e) => ShowPage(pageIndex + 1),
                (s, e) => Close()
            };
            for (int i = 0; i < names.Length; i++)
            {
                var image = pc.ToolBarPictures[i];
                toolBar.Items.Add(new ToolStripButton(names[i], image, clicks[i])
                {
                    Enabled = pc.ToolBarEnabled[i],
                    DisplayStyle = image == null ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText
                });
            }
            toolBar.Items.Add(pageLabel);
            var panel = new Panel { Dock = DockStyle.Fill, AutoScroll = true, BackColor = Color.DimGray };
            page.Location = new Point(20, 20);
            panel.Controls.Add(page);
            Controls.Add(panel);
            Controls.Add(toolBar);
            ShowPage(0);
        }

        private void ShowPage(int index)
        {
            if (index < 0 || index >= renderer.Pages.Count) return;
            pageIndex = index;
            page.Image?.Dispose();
            page.Image = renderer.Render(index, 96);
            pageLabel.Text = "Page " + (index + 1) + " / " + renderer.Pages.Count;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) page.Image?.Dispose();
            base.Dispose(disposing);
        }
    }

    internal sealed class SetupForm : Form
    {
        public SetupForm(PrintCell pc)
        {
            Text = "Print setup";
            Size = new Size(420, 320);
            StartPosition = FormStartPosition.CenterParent;
            var images = new ImageList { ImageSize = new Size(16, 16) };
            var tabs = new TabControl { Name = "tabs", Dock = DockStyle.Fill, ImageList = images };
            string Yes(bool b) => b ? "yes" : "no";
            string Texts(System.Collections.Generic.Dictionary<string, PageText> texts)
            {
                string all = "";
                foreach (var t in texts) all += "  " + t.Key + ": " + t.Value.Text + " (" + t.Value.FontName + ", " + t.Value.FontSize + ")\n";
                return all;
            }
            string[] titles = { "Print", "Appearance", "Header/Footer" };
            string[] settings =
            {
                "Paper: " + pc.PaperSize + ", " + pc.InUnit(pc.PageSize.Width) + " x " + pc.InUnit(pc.PageSize.Height) + " " + pc.Unit + "\nOrientation: " + pc.Orientation
                    + "\nMargins (left, top, right, bottom): " + pc.InUnit(pc.MarginLeft) + ", " + pc.InUnit(pc.MarginTop) + ", " + pc.InUnit(pc.MarginRight) + ", " + pc.InUnit(pc.MarginBottom),
                "Grid lines: " + Yes(pc.ShowGrid) + "\nColumn numbers: " + Yes(pc.ShowTopHeader) + ", on every page: " + Yes(pc.ShowTopHeaderAlway)
                    + "\nRow numbers: " + Yes(pc.ShowLeftHeader) + "\nCentred across: " + Yes(pc.WidthCenter) + ", down: " + Yes(pc.HeightCenter) + "\nWord wrap: " + Yes(pc.WordWrap),
                "Headers:\n" + Texts(pc.Headers) + "Footers:\n" + Texts(pc.Footers)
            };
            for (int i = 0; i < titles.Length; i++)
            {
                var tab = new TabPage(titles[i]) { Enabled = pc.TabEnabled[i] };
                if (pc.TabPictures[i] != null)
                {
                    images.Images.Add(pc.TabPictures[i]);
                    tab.ImageIndex = images.Images.Count - 1;
                }
                tab.Controls.Add(new Label { Text = settings[i], Dock = DockStyle.Fill, Padding = new Padding(8) });
                tabs.TabPages.Add(tab);
            }
            tabs.Selecting += (s, e) => e.Cancel = e.TabPage != null && !e.TabPage.Enabled;
            // A disabled tab shows its title greyed.
            tabs.DrawMode = TabDrawMode.OwnerDrawFixed;
            tabs.DrawItem += (s, e) =>
            {
                var tab = tabs.TabPages[e.Index];
                var box = e.Bounds;
                if (tab.ImageIndex >= 0)
                {
                    images.Draw(e.Graphics, box.X + 3, box.Y + (box.Height - 16) / 2, tab.ImageIndex);
                    box = Rectangle.FromLTRB(box.X + 19, box.Y, box.Right, box.Bottom);
                }
                TextRenderer.DrawText(e.Graphics, tab.Text, e.Font, box, tab.Enabled ? SystemColors.ControlText : SystemColors.GrayText);
            };
            tabs.SelectedIndex = Math.Max(0, Array.IndexOf(pc.TabEnabled, true));
            var ok = new Button { Text = "OK", Dock = DockStyle.Bottom, DialogResult = DialogResult.OK };
            Controls.Add(tabs);
            Controls.Add(ok);
            AcceptButton = ok;
        }
    }

    internal sealed class AboutForm : Form
    {
        public AboutForm()
        {
            Text = "About PrintCell";
            Size = new Size(340, 160);
            StartPosition = FormStartPosition.CenterScreen;
            var ok = new Button { Text = "OK", Dock = DockStyle.Bottom, DialogResult = DialogResult.OK };
            Controls.Add(new Label { Text = "PrintCell grid printing control\n(the stand-in that runs where the ActiveX control can't)", Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter });
            Controls.Add(ok);
            AcceptButton = ok;
        }
    }
}
