using System;
using System.Windows.Forms;

namespace CSharpSample
{
	/// <summary>
	/// Starts frmApplication, or frmFeature when the first argument is "Feature".
	/// </summary>
	public static class Program
	{
		[STAThread]
		public static void Main(string[] args)
		{
			Application.Run(args.Length > 0 && args[0] == "Feature" ? (Form)new frmFeature() : new frmApplication());
		}
	}
}
