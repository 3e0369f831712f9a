/*
 * Opens the sample forms, clicks their buttons as a user does, and uses Ui.WhenShown to inspect
 * the modal Print preview window, and from it Print setup, before each one closes. One test
 * expects a page image and a filled grid. The other expects cleared boxes to disable a toolbar
 * item and a tab, and ticked boxes to add icons.
 */
using System.Windows.Forms;
using AxPrintLib;
using Xunit;

namespace CSharpSample.Tests
{
	public class SampleTests
	{
		[Fact]
		public void ResumePreviewShowsTheLaidOutForm()
		{
			using (var form = new frmApplication())
			{
				form.Show();
				var cell = (AxPrintCell)Ui.Find(form, "PrintCell1");
				bool pageShown = false;
				Assert.True(Ui.WhenShown("Print preview",
					preview => pageShown = ((PictureBox)Ui.Find(preview, "page")).Image != null,
					() => ((Button)Ui.Find(form, "btnPreview")).PerformClick()));
				Assert.True(pageShown);
				Assert.Equal(10, cell.GetRows());
				Assert.Equal(13, cell.GetCols());
				Assert.Equal("个人简历", cell.GetCellText(0, 0));
			}
		}

		[Fact]
		public void PreviewOptionsDisableButtonsAndTabsAndSetIcons()
		{
			using (var form = new frmFeature())
			{
				form.Show();
				((CheckBox)Ui.Find(form, "chkToolBar3")).Checked = false;
				((CheckBox)Ui.Find(form, "chkTab2")).Checked = false;
				((CheckBox)Ui.Find(form, "chkIco1")).Checked = true;
				((CheckBox)Ui.Find(form, "chkIco2")).Checked = true;
				bool[] buttons = null, tabs = null;
				bool icons = false;
				Assert.True(Ui.WhenShown("Print preview", preview =>
				{
					var toolBar = (ToolStrip)Ui.Find(preview, "toolBar");
					// Of items 0, 2 and 3, only Items[2] is expected to be off after chkToolBar3
					// was cleared.
					buttons = new[] { toolBar.Items[0].Enabled, toolBar.Items[2].Enabled, toolBar.Items[3].Enabled };
					icons = toolBar.Items[4].Image != null;
					Assert.True(Ui.WhenShown("Print setup", setup =>
					{
						var pages = ((TabControl)Ui.Find(setup, "tabs")).TabPages;
						tabs = new[] { pages[0].Enabled, pages[1].Enabled };
						// icons stays true only if both the toolbar item and the first tab carry
						// an image.
						icons &= pages[0].ImageIndex >= 0;
					}, () => toolBar.Items[0].PerformClick()));
				}, () => ((Button)Ui.Find(form, "cmdOk")).PerformClick()));
				Assert.Equal(new[] { true, false, true }, buttons);
				Assert.Equal(new[] { true, false }, tabs);
				Assert.True(icons);
			}
		}
	}
}
