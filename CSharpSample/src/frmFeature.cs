/*
 * Shows a dialog of check boxes whose states are applied to the PrintCell control only when the
 * preview button is clicked. The click handler reads each box's Checked value and writes it to a
 * fixed toolbar or tab index. If the icon boxes are ticked, it also loads icon files for those
 * items. It then opens the preview. The control is a form field, so settings and icons stay on it
 * across clicks within the form's lifetime.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace CSharpSample
{
	/// <summary>
	/// Dialog that lets the user enable or disable the preview's toolbar buttons and tabs,
	/// optionally swap their icons, then open the preview.
	/// </summary>
	public class frmFeature : System.Windows.Forms.Form
	{
		/// <summary>
		/// The four toolbar boxes all start checked in InitializeComponent, so a first click
		/// without changes enables toolbar indexes 0 to 3.
		/// </summary>
		private System.Windows.Forms.GroupBox groupBox1;
		private System.Windows.Forms.CheckBox chkToolBar1;
		private System.Windows.Forms.CheckBox chkToolBar2;
		private System.Windows.Forms.CheckBox chkToolBar3;
		private System.Windows.Forms.CheckBox chkToolBar4;
		/// <summary>
		/// The three tab boxes also start checked, so by default tab indexes 0 to 2 are enabled.
		/// </summary>
		private System.Windows.Forms.GroupBox groupBox2;
		private System.Windows.Forms.CheckBox chkTab3;
		private System.Windows.Forms.CheckBox chkTab2;
		private System.Windows.Forms.CheckBox chkTab1;
		private System.Windows.Forms.Button cmdOk;
		private System.Windows.Forms.GroupBox groupBox3;
		/// <summary>
		/// Neither icon box sets Checked in InitializeComponent, so both start unchecked and icons
		/// stay as they are unless the user ticks one.
		/// </summary>
		private System.Windows.Forms.CheckBox chkIco2;
		private System.Windows.Forms.CheckBox chkIco1;
		/// <summary>
		/// Every setting in cmdOk_Click goes to this one control instance, and PreView is called on
		/// it, so the preview shows what was written here.
		/// </summary>
		private  AxPrintLib.AxPrintCell PrintCell1;
		/// <summary>
		/// 必需的设计器变量。
		/// </summary>
		private System.ComponentModel.Container components = null;

		public frmFeature()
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
			if( disposing )
			{
				// InitializeComponent never assigns components, so this branch does nothing here;
				// the child controls are released through base.Dispose.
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
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(frmFeature));
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.chkToolBar4 = new System.Windows.Forms.CheckBox();
			this.chkToolBar3 = new System.Windows.Forms.CheckBox();
			this.chkToolBar2 = new System.Windows.Forms.CheckBox();
			this.chkToolBar1 = new System.Windows.Forms.CheckBox();
			this.groupBox2 = new System.Windows.Forms.GroupBox();
			this.chkTab3 = new System.Windows.Forms.CheckBox();
			this.chkTab2 = new System.Windows.Forms.CheckBox();
			this.chkTab1 = new System.Windows.Forms.CheckBox();
			this.cmdOk = new System.Windows.Forms.Button();
			this.groupBox3 = new System.Windows.Forms.GroupBox();
			this.chkIco2 = new System.Windows.Forms.CheckBox();
			this.chkIco1 = new System.Windows.Forms.CheckBox();
			this.PrintCell1 = new AxPrintLib.AxPrintCell();
			this.groupBox1.SuspendLayout();
			this.groupBox2.SuspendLayout();
			this.groupBox3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.PrintCell1)).BeginInit();
			this.SuspendLayout();
			// 
			// groupBox1
			// 
			this.groupBox1.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.chkToolBar4,
																					this.chkToolBar3,
																					this.chkToolBar2,
																					this.chkToolBar1});
			this.groupBox1.Location = new System.Drawing.Point(16, 16);
			this.groupBox1.Name = "groupBox1";
			this.groupBox1.Size = new System.Drawing.Size(352, 56);
			this.groupBox1.TabIndex = 0;
			this.groupBox1.TabStop = false;
			this.groupBox1.Text = "工具条有效性设置";
			// 
			// chkToolBar4
			// 
			this.chkToolBar4.Checked = true;
			this.chkToolBar4.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkToolBar4.Location = new System.Drawing.Point(248, 24);
			this.chkToolBar4.Name = "chkToolBar4";
			this.chkToolBar4.Size = new System.Drawing.Size(56, 24);
			this.chkToolBar4.TabIndex = 3;
			this.chkToolBar4.Tag = "3";
			this.chkToolBar4.Text = "下页";
			// 
			// chkToolBar3
			// 
			this.chkToolBar3.Checked = true;
			this.chkToolBar3.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkToolBar3.Location = new System.Drawing.Point(168, 24);
			this.chkToolBar3.Name = "chkToolBar3";
			this.chkToolBar3.Size = new System.Drawing.Size(80, 24);
			this.chkToolBar3.TabIndex = 2;
			this.chkToolBar3.Tag = "2";
			this.chkToolBar3.Text = "上页";
			// 
			// chkToolBar2
			// 
			this.chkToolBar2.Checked = true;
			this.chkToolBar2.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkToolBar2.Location = new System.Drawing.Point(96, 24);
			this.chkToolBar2.Name = "chkToolBar2";
			this.chkToolBar2.Size = new System.Drawing.Size(80, 24);
			this.chkToolBar2.TabIndex = 1;
			this.chkToolBar2.Tag = "1";
			this.chkToolBar2.Text = "打印";
			// 
			// chkToolBar1
			// 
			this.chkToolBar1.Checked = true;
			this.chkToolBar1.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkToolBar1.Location = new System.Drawing.Point(16, 24);
			this.chkToolBar1.Name = "chkToolBar1";
			this.chkToolBar1.Size = new System.Drawing.Size(80, 24);
			this.chkToolBar1.TabIndex = 0;
			this.chkToolBar1.Tag = "0";
			this.chkToolBar1.Text = "打印设置";
			// 
			// groupBox2
			// 
			this.groupBox2.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.chkTab3,
																					this.chkTab2,
																					this.chkTab1});
			this.groupBox2.Location = new System.Drawing.Point(16, 88);
			this.groupBox2.Name = "groupBox2";
			this.groupBox2.Size = new System.Drawing.Size(352, 56);
			this.groupBox2.TabIndex = 1;
			this.groupBox2.TabStop = false;
			this.groupBox2.Text = "TAB页有效性设置";
			// 
			// chkTab3
			// 
			this.chkTab3.Checked = true;
			this.chkTab3.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkTab3.Location = new System.Drawing.Point(168, 24);
			this.chkTab3.Name = "chkTab3";
			this.chkTab3.Size = new System.Drawing.Size(80, 24);
			this.chkTab3.TabIndex = 2;
			this.chkTab3.Tag = "2";
			this.chkTab3.Text = "页眉/页脚";
			// 
			// chkTab2
			// 
			this.chkTab2.Checked = true;
			this.chkTab2.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkTab2.Location = new System.Drawing.Point(96, 24);
			this.chkTab2.Name = "chkTab2";
			this.chkTab2.Size = new System.Drawing.Size(80, 24);
			this.chkTab2.TabIndex = 1;
			this.chkTab2.Tag = "1";
			this.chkTab2.Text = "外观";
			// 
			// chkTab1
			// 
			this.chkTab1.Checked = true;
			this.chkTab1.CheckState = System.Windows.Forms.CheckState.Checked;
			this.chkTab1.Location = new System.Drawing.Point(16, 24);
			this.chkTab1.Name = "chkTab1";
			this.chkTab1.Size = new System.Drawing.Size(80, 24);
			this.chkTab1.TabIndex = 0;
			this.chkTab1.Tag = "0";
			this.chkTab1.Text = "打印";
			// 
			// cmdOk
			// 
			this.cmdOk.Location = new System.Drawing.Point(280, 232);
			this.cmdOk.Name = "cmdOk";
			this.cmdOk.Size = new System.Drawing.Size(80, 32);
			this.cmdOk.TabIndex = 2;
			this.cmdOk.Text = "预览(&V)";
			this.cmdOk.Click += new System.EventHandler(this.cmdOk_Click);
			// 
			// groupBox3
			// 
			this.groupBox3.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.chkIco2,
																					this.chkIco1});
			this.groupBox3.Location = new System.Drawing.Point(16, 160);
			this.groupBox3.Name = "groupBox3";
			this.groupBox3.Size = new System.Drawing.Size(352, 56);
			this.groupBox3.TabIndex = 3;
			this.groupBox3.TabStop = false;
			this.groupBox3.Text = "图标更换";
			// 
			// chkIco2
			// 
			this.chkIco2.Location = new System.Drawing.Point(128, 24);
			this.chkIco2.Name = "chkIco2";
			this.chkIco2.TabIndex = 2;
			this.chkIco2.Tag = "2";
			this.chkIco2.Text = "工具条图标";
			// 
			// chkIco1
			// 
			this.chkIco1.Location = new System.Drawing.Point(16, 24);
			this.chkIco1.Name = "chkIco1";
			this.chkIco1.Size = new System.Drawing.Size(80, 24);
			this.chkIco1.TabIndex = 0;
			this.chkIco1.Tag = "0";
			this.chkIco1.Text = "TAB页图标";
			// 
			// PrintCell1
			// 
			this.PrintCell1.Enabled = true;
			this.PrintCell1.Location = new System.Drawing.Point(144, 232);
			this.PrintCell1.Name = "PrintCell1";
			this.PrintCell1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("PrintCell1.OcxState")));
			this.PrintCell1.Size = new System.Drawing.Size(32, 32);
			this.PrintCell1.TabIndex = 4;
			// 
			// frmFeature
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(6, 14);
			this.ClientSize = new System.Drawing.Size(378, 279);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.PrintCell1,
																		  this.groupBox3,
																		  this.cmdOk,
																		  this.groupBox2,
																		  this.groupBox1});
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmFeature";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "PrintCell Demo for C#";
			this.Load += new System.EventHandler(this.frmFeature_Load);
			this.groupBox1.ResumeLayout(false);
			this.groupBox2.ResumeLayout(false);
			this.groupBox3.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.PrintCell1)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion
		
		/// <summary>
		/// Nothing is applied at load; the control only gets settings when cmdOk is clicked.
		/// </summary>
		private void frmFeature_Load(object sender, System.EventArgs e)
		{

		}

		/// <summary>
		/// Toolbar indexes 0-3 follow chkToolBar1-4 and tab indexes 0-2 follow chkTab1-3. Both the
		/// enabled and the disabled state are written on every click, so the control follows the
		/// current boxes rather than earlier previews.
		/// </summary>
		private void cmdOk_Click(object sender, System.EventArgs e)
		{
			// 根据选择设置工具条的有效性
			if (chkToolBar1.Checked==true)
				PrintCell1.SetToolBarEnabled(0,true);
			else
				PrintCell1.SetToolBarEnabled(0,false);
			if (chkToolBar2.Checked==true)
				PrintCell1.SetToolBarEnabled(1,true);
			else
				PrintCell1.SetToolBarEnabled(1,false);
			if (chkToolBar3.Checked==true)
				PrintCell1.SetToolBarEnabled(2,true);
			else
				PrintCell1.SetToolBarEnabled(2,false);
			if (chkToolBar4.Checked==true)
				PrintCell1.SetToolBarEnabled(3,true);
			else
				PrintCell1.SetToolBarEnabled(3,false);

			// 根据选择设置TAB页的有效性
			if (chkTab1.Checked==true)
				PrintCell1.SetTabEnabled(0,true);
			else
				PrintCell1.SetTabEnabled(0,false);
			if (chkTab2.Checked==true)
				PrintCell1.SetTabEnabled(1,true);
			else
				PrintCell1.SetTabEnabled(1,false);
			// All tab states are written before the icon steps and PreView, so the preview always
			// opens with the current tab boxes applied.
			if (chkTab3.Checked==true)
				PrintCell1.SetTabEnabled(2,true);
			else
				PrintCell1.SetTabEnabled(2,false);

			// 更换TAB页的图标	
			if (chkIco1.Checked==true)
			{
				// Nothing here restores the earlier icons if the box is unchecked on a later
				// click.
				PrintCell1.SetTabPictureFile(0,System.Windows.Forms.Application.StartupPath+@"\images\306.ico");
				PrintCell1.SetTabPictureFile(1,System.Windows.Forms.Application.StartupPath+@"\images\240.ico");
				PrintCell1.SetTabPictureFile(2,System.Windows.Forms.Application.StartupPath+@"\images\Setting.ico");
			}
			// 更换工具条的图标
			if (chkIco2.Checked==true)
			{
				// Five toolbar buttons, 0 to 4, get icons, while only 0 to 3 have enable boxes.
				// The files come from the images folder beside the executable.
				PrintCell1.SetToolBarPictureFile(0,System.Windows.Forms.Application.StartupPath+@"\images\070.ico");
				// Toolbar index 1 reuses the 240.ico file that tab index 1 also gets.
				PrintCell1.SetToolBarPictureFile(1,System.Windows.Forms.Application.StartupPath+@"\images\240.ico");
				PrintCell1.SetToolBarPictureFile(2,System.Windows.Forms.Application.StartupPath+@"\images\left.ico");
				PrintCell1.SetToolBarPictureFile(3,System.Windows.Forms.Application.StartupPath+@"\images\right.ico");
				PrintCell1.SetToolBarPictureFile(4,System.Windows.Forms.Application.StartupPath+@"\images\241.ico");
			}
			// 预览
			PrintCell1.PreView(1);
		}
	}
}
