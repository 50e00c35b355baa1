/*
 * Builds the provider by reflection with a null container, then removes a handler that was never
 * added from each event of IDecView4Events_Event. The test passes when no removal throws, because
 * each one finds a null sink list and a count of zero.
 */
using System;
using System.Reflection;
using Xunit;

namespace RenvoTia.Tests
{
	public class IDecView4Events_EventProviderTests
	{
		private static void Handler() { }

		private static void KeyHandler(ref short key) { }

		[Fact]
		public void RemovingAHandlerThatWasNeverAddedDoesNothing()
		{
			// The runtime builds the provider for a control's events; no handler has been added to this one.
			Type providerType = typeof(IDecView4Events_Event).Assembly.GetType("RenvoTia.IDecView4Events_EventProvider");
			// Casting null to the container interface succeeds, so the constructor accepts it;
			// only Init would use the container.
			object provider = Activator.CreateInstance(providerType, new object[] { null });

			foreach (EventInfo evt in typeof(IDecView4Events_Event).GetEvents())
			{
				// OnKeyPress needs a ref short handler; every other event takes a parameterless
				// one.
				string handler = evt.Name == "OnKeyPress" ? "KeyHandler" : "Handler";
				MethodInfo method = typeof(IDecView4Events_EventProviderTests).GetMethod(handler, BindingFlags.Static | BindingFlags.NonPublic);
				evt.RemoveEventHandler(provider, Delegate.CreateDelegate(evt.EventHandlerType, method));
			}
		}
	}
}
