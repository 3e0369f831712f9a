using System;
using System.Windows.Forms;

namespace CSharpSample.Tests
{
	/// <summary>Drives the forms as a user does: clicks, then handles the modal window that opens.</summary>
	internal static class Ui
	{
		public static Control Find(Control parent, string name) => parent.Controls.Find(name, true)[0];

		/// <summary>
		/// Runs click; when a window titled title opens, hands it to check, then closes it. Returns
		/// whether it opened. A failure in check is thrown once click has returned.
		/// </summary>
		public static bool WhenShown(string title, Action<Form> check, Action click)
		{
			bool shown = false;
			Exception failure = null;
			using (var timer = new Timer { Interval = 100 })
			{
				timer.Tick += (s, e) =>
				{
					foreach (Form form in Application.OpenForms)
					{
						if (form.Text != title || !form.Visible) continue;
						timer.Stop();
						shown = true;
						try { check(form); }
						catch (Exception ex) { failure = ex; }
						form.Close();
						return;
					}
				};
				timer.Start();
				click();
			}
			if (failure != null) throw failure;
			return shown;
		}
	}
}
