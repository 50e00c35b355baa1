/*
 * Sends a key press through a multicaster built for a new control and checks that the handler sees
 * the control as sender, receives 65, and that its 66 comes back through the ref argument.
 */
using Xunit;

namespace AxRenvoTia.Tests
{
	public class AxDecView4EventMulticasterTests
	{
		[Fact]
		public void KeyPressReachesTheHandlerAndItsKeyGoesBack()
		{
			AxDecView4 control = new AxDecView4();
			object sender = null;
			short seen = 0;
			control.OnKeyPress += (s, e) => { sender = s; seen = e.key; e.key = 66; };
			short key = 65;

			new AxDecView4EventMulticaster(control).OnKeyPress(ref key);

			Assert.Same(control, sender);
			Assert.Equal(65, seen);
			Assert.Equal(66, key);
		}
	}
}
