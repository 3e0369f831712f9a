/*
 * A window holds a button and a PrintCell ActiveX grid control. Clicking the button calls
 * fnInitApplication, which lays out a fixed labelled table in the grid and opens the control's
 * preview. The setup runs in a set order: grid size, unit, borders, column widths, row heights,
 * merges, text, font, picture, grid lines, and last the preview. The same control instance is set
 * up again on each click.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace CSharpSample
{
	public class frmApplication : System.Windows.Forms.Form
	{
		// unit to use
		private enum intUnit
		{
			/// <summary>
			/// After the cast to short, these numeric values are what SetUnit receives, so they
			/// must stay as they are. Only Millimeter is used.
			/// </summary>
			Inch=0,
			Millimeter=1,
			Centimeter=2,
			twip=3
		}

		private System.Windows.Forms.Button btnPreview;
		/// <summary>
		/// The ActiveX wrapper whose saved state InitializeComponent restores from the form's
		/// resources.
		/// </summary>
		private AxPrintLib.AxPrintCell PrintCell1;
		/// <summary>
		/// 必需的设计器变量。
		/// </summary>
		private System.ComponentModel.Container components = null;

		public frmApplication()
		{
            //
            // Windows 窗体设计器支持所必需的
            //
			InitializeComponent();
		}

		/// <summary>
		/// 清理所有正在使用的资源。
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// This is true only when called through Dispose(), so designer components are released
			// there. On the finalizer path only the base cleanup runs.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows 窗体设计器生成的代码
		/// <summary>
		/// 设计器支持所需的方法 - 不要使用代码编辑器
		/// 修改此方法的内容。
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(frmApplication));
			this.btnPreview = new System.Windows.Forms.Button();
			this.PrintCell1 = new AxPrintLib.AxPrintCell();
			((System.ComponentModel.ISupportInitialize)(this.PrintCell1)).BeginInit();
			this.SuspendLayout();
			// 
			// btnPreview
			// 
			this.btnPreview.Location = new System.Drawing.Point(64, 24);
			this.btnPreview.Name = "btnPreview";
			this.btnPreview.Size = new System.Drawing.Size(88, 24);
			this.btnPreview.TabIndex = 0;
			this.btnPreview.Text = "简历预览";
			this.btnPreview.Click += new System.EventHandler(this.btnPreview_Click);
			// 
			// PrintCell1
			// 
			this.PrintCell1.Enabled = true;
			this.PrintCell1.Location = new System.Drawing.Point(184, 24);
			this.PrintCell1.Name = "PrintCell1";
			this.PrintCell1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PrintCell1.OcxState")));
			this.PrintCell1.Size = new System.Drawing.Size(32, 32);
			this.PrintCell1.TabIndex = 1;
			// 
			// frmApplication
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(6, 14);
			this.ClientSize = new System.Drawing.Size(224, 77);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.PrintCell1,
																		  this.btnPreview});
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmApplication";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "PrintCell Demo for C#";
			this.Load += new System.EventHandler(this.frmApplication_Load);
			((System.ComponentModel.ISupportInitialize)(this.PrintCell1)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		private void btnPreview_Click(object sender, System.EventArgs e)
		{
			fnInitApplication();
		}


		
		private void fnInitApplication()
		{
			// These are the last zero-based row and column indexes. That makes SetRows(10) and
			// SetCols(13), and the merges and grid-line calls use them as the final index.
			int intMaxRow=9;
			int intMaxCol=12;

			PrintCell1.SetRows(intMaxRow+1);
			PrintCell1.SetCols(intMaxCol+1);
			PrintCell1.SetUnit((short)(intUnit.Millimeter));

			// set cell border
			PrintCell1.SetBorder(10.0f,20.0f,10.0f,20.0f);

			// set cell width
			PrintCell1.SetColWidth(0,1200);
			// Columns 2, 5 and 9 to 12 get no width call and keep the control's default.
			PrintCell1.SetColWidth(1,1200);
			PrintCell1.SetColWidth(3,400);
			PrintCell1.SetColWidth(4,400);
			PrintCell1.SetColWidth(6,1200);
			PrintCell1.SetColWidth(7,400);
			PrintCell1.SetColWidth(8,400);
        
			// set cell height
			PrintCell1.SetRowHeight(0,1200);
			PrintCell1.SetRowHeight(1,600);
			PrintCell1.SetRowHeight(2,600);
			PrintCell1.SetRowHeight(3,600);
			PrintCell1.SetRowHeight(4,600);
			PrintCell1.SetRowHeight(5,1200);
			PrintCell1.SetRowHeight(6,600);
			PrintCell1.SetRowHeight(7,4200);
			PrintCell1.SetRowHeight(8,600);
			PrintCell1.SetRowHeight(9,3000);
        
			// merge cell
			PrintCell1.MergeCells(0,0,0,intMaxCol);
			// The arguments read as start row, start column, end row, end column. For example,
			// (1,11,4,intMaxCol) covers rows 1 to 4 in columns 11 and 12, the block that later
			// gets the picture at (1,11).
			PrintCell1.MergeCells(1,1,1,2);
			PrintCell1.MergeCells(1,3,1,4);	
			PrintCell1.MergeCells(1,5,1,6);	
			PrintCell1.MergeCells(1,7,1,8);	
			PrintCell1.MergeCells(1,9,1,10);	
			PrintCell1.MergeCells(1,11,4,intMaxCol);	
			PrintCell1.MergeCells(2,0,4,0);
			PrintCell1.MergeCells(2,1,2,10);
			PrintCell1.MergeCells(3,2,3,5);	
			PrintCell1.MergeCells(3,7,3,10);	
			PrintCell1.MergeCells(4,2,4,5);	
			PrintCell1.MergeCells(4,7,4,10);	
			PrintCell1.MergeCells(5,1,5,intMaxCol);	
			PrintCell1.MergeCells(6,1,6,5);	
			PrintCell1.MergeCells(6,6,6,intMaxCol);	
			PrintCell1.MergeCells(6,0,7,0);
			PrintCell1.MergeCells(7,1,7,5);	
			PrintCell1.MergeCells(7,6,7,intMaxCol);	
			PrintCell1.MergeCells(8,1,8,5);	
			PrintCell1.MergeCells(8,6,8,9);
			PrintCell1.MergeCells(8,10,8,intMaxCol);	
			PrintCell1.MergeCells(8,0,9,0);	
			PrintCell1.MergeCells(9,1,9,5);	
			PrintCell1.MergeCells(9,6,9,9);	
			PrintCell1.MergeCells(9,10,9,intMaxCol);	
        
			// set cell text
			PrintCell1.SetCellText(0,0,"个人简历",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(1,0,"姓名",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(1,3,"性别",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(1,7,"年龄",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(2,0,"地 址",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(3,1,"邮政编码",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(3,6,"电子邮件",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(4,1,"电    话",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(4,6,"传    真",(short)PrintLib.eAlign.CENTER);
			// Each (char)13 + (char)10 pair is a CR LF line break. Two of them put a blank line
			// between the two words so the label spreads down the 1200-high row 5.
			PrintCell1.SetCellText(5,0,"应聘"+(char)(13)+(char)(10)+(char)(13)+(char)(10)+"职位",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(6,0,"教 育",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(6,1,"时  间",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(6,6,"工作单位",(short)PrintLib.eAlign.CENTER);
			// This cell spans rows 8 and 9 (600 + 3000 high). The line breaks between single
			// characters stack the label vertically.
			PrintCell1.SetCellText(8,0,"工"+(char)(13)+(char)(10)+(char)(13)+(char)(10)+"作"+(char)(13)+(char)(10)+(char)(13)+(char)(10)+"经"+(char)(13)+(char)(10)+(char)(13)+(char)(10)+"历",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(8,1,"时  间",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(8,6,"工作单位",(short)PrintLib.eAlign.CENTER);
			PrintCell1.SetCellText(8,10,"职务",(short)PrintLib.eAlign.CENTER);

			// set font attribte
			PrintCell1.SetCellFontSize(0,0,22);
			PrintCell1.SetCellFontStyle(0,0,(short)PrintLib.FontStyleConstants.BOLD);
        
			// set cell picture
			PrintCell1.SetCellPictureFile(1,11,System.Windows.Forms.Application.StartupPath+@"\images\title.ico",(short)PrintLib.ePicture.CENTER);

			//  draw cell grid
			PrintCell1.DrawGridLine(0,0,intMaxRow,intMaxCol,(short)PrintLib.LineStyleConstants.SOLID,1,0x000000);

			//    clear cell grid
			PrintCell1.ClearGridLine(0,0,0,intMaxCol);

			// show
			PrintCell1.PreView(1);
		}

		/// <summary>
		/// Registered in InitializeComponent but empty. The grid is built only when the button is
		/// clicked.
		/// </summary>
		private void frmApplication_Load(object sender, System.EventArgs e)
		{
		
		}
	}
}
