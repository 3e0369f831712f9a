/*
 * Checks that an AxPrintCell which was only constructed throws InvalidActiveXStateException on
 * both a method call and a property set.
 */
using System.Windows.Forms;
using Xunit;

namespace CSharpSample.Tests
{
	public class AxPrintCellTests
	{
		[Fact]
		public void MemberCalledBeforeTheControlExistsThrows()
		{
			var cell = new AxPrintLib.AxPrintCell();
			Assert.Throws<AxHost.InvalidActiveXStateException>(() => cell.GetRows());
			Assert.Throws<AxHost.InvalidActiveXStateException>(() => cell.ShowGrid = true);
		}
	}
}
