/*
 * Forwards each callback of the RenvoTia.IDecView4Events interface to the AxDecView4 given at
 * construction. Every method except OnKeyPress creates an empty EventArgs and calls the matching
 * RaiseOn method, passing the control itself as sender. OnKeyPress is the only callback that
 * passes data both ways. The stored control is the only state, and each callback reads it.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxRenvoTia
{
	/// <summary>
	/// AxDecView4EventMulticaster handles all events from IDecView4Events and broadcasts them
	/// to the AxDecView4 control, which then raises them as standard .NET events.
	/// </summary>

	[ClassInterface(ClassInterfaceType.None)]
	public class AxDecView4EventMulticaster : RenvoTia.IDecView4Events 
	{
		/// <summary>
		/// Set once in the constructor and never reassigned; every callback dereferences it, so it
		/// must not be null.
		/// </summary>
		AxDecView4	parent;

		public AxDecView4EventMulticaster(AxDecView4 parent)
		{
			this.parent		= parent;
		}
		public virtual void OnPolygonCompleted()
		{
			EventArgs e = new EventArgs();
			// The control, not this forwarder, is passed as sender, so handlers see the event as
			// coming from the control.
			parent.RaiseOnOnPolygonCompleted(parent, e);
		}
		public virtual void OnDistanceMeasured()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnDistanceMeasured(parent, e);
		}
		public virtual void OnFeatureIndicated()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnFeatureIndicated(parent, e);
		}
		public virtual void OnViewChanged()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnViewChanged(parent, e);
		}
		public virtual void OnShouldRedraw()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnShouldRedraw(parent, e);
		}
		public virtual void OnRightClicked()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnRightClicked(parent, e);
		}
		public virtual void OnCursorMoved()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnCursorMoved(parent, e);
		}
		public virtual void OnLeftButtonUp()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnLeftButtonUp(parent, e);
		}
		public virtual void OnLeftButtonDown()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnLeftButtonDown(parent, e);
		}
		public virtual void OnPaint()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnPaint(parent, e);
		}
		public virtual void OnKeyPress(ref System.Int16 key)
		{
			// The key is copied into the event object so handlers can read it and change e.key.
			IDecView4Events_OnKeyPressEvent e = new IDecView4Events_OnKeyPressEvent(key);
			parent.RaiseOnOnKeyPress(parent, e);
			// Copying e.key back into the ref parameter hands any handler's change to the caller;
			// for example, a handler that sets e.key to 0 makes key 0 on return.
			key = e.key;
		}
		public virtual void OnDeactivate()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnDeactivate(parent, e);
		}
		public virtual void OnDestroy()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnDestroy(parent, e);
		}
		public virtual void OnDblClick()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnDblClick(parent, e);
		}
		public virtual void OnCreate()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnCreate(parent, e);
		}
		public virtual void OnClick()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnClick(parent, e);
		}
		public virtual void OnActivate()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnActivate(parent, e);
		}
	}
}
