/*
 * Exposes the map control as a Windows Forms control whose useful state exists only after EndInit.
 * EndInit creates a DecView4Control, docks it as a child and stores it as ocx, the object that
 * Layers, Drawing and ResizeOCX forward to. It then advises a multicaster bound to this wrapper on
 * the control's IDecView4Events connection point. Dispose undoes that Advise with the saved cookie
 * before the base class disposes the children. The internal RaiseOnOn methods fire the wrapper's
 * public events, and key presses carry their key in a mutable IDecView4Events_OnKeyPressEvent.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxRenvoTia
{
	/// <summary>
	/// Windows Forms wrapper of the DecView4 map control, in the shape aximp gives it. Mono's AxHost
	/// makes no window, so it derives from Control: when the designer ends its initialisation, it
	/// creates the control (the DecView4 stand-in), hosts it docked to fill, and connects an
	/// AxDecView4EventMulticaster to the control's connection point for IDecView4Events.
	/// </summary>
	public class AxDecView4 : Control, ISupportInitialize
	{
		/// <summary>
		/// Null until EndInit runs, and every forwarding member tests it, so reading Layers or
		/// calling ResizeOCX before EndInit throws InvalidActiveXStateException instead of a null
		/// reference error.
		/// </summary>
		private RenvoTia.IDecView4 ocx;

		private AxDecView4EventMulticaster eventMulticaster;

		/// <summary>
		/// Non-null once EndInit has found the connection point. Dispose uses it to undo the Advise
		/// and then clears it, so a second Dispose skips the Unadvise.
		/// </summary>
		private UCOMIConnectionPoint connectionPoint;

		/// <summary>
		/// Returned by Advise in EndInit; Unadvise needs this exact value to drop the multicaster's
		/// registration.
		/// </summary>
		private int cookie;

		/// <summary>
		/// The persisted state the designer hands over; kept as it is.
		/// </summary>
		public AxHost.State OcxState { get; set; }


		public event EventHandler OnPolygonCompleted;

		public event EventHandler OnDistanceMeasured;

		public event EventHandler OnFeatureIndicated;

		public event EventHandler OnViewChanged;

		public event EventHandler OnShouldRedraw;

		public event EventHandler OnRightClicked;

		public event EventHandler OnCursorMoved;

		public event EventHandler OnLeftButtonUp;

		public event EventHandler OnLeftButtonDown;

		/// <summary>
		/// Declared new because Control already has members named OnPaint, OnKeyPress and OnClick.
		/// Inside this class those names now mean these events.
		/// </summary>
		public new event EventHandler OnPaint;

		/// <summary>
		/// Uses the wrapper's own handler type, which passes sender plus an object whose key the
		/// handler may change.
		/// </summary>
		public new event IDecView4Events_OnKeyPressEventHandler OnKeyPress;

		public event EventHandler OnDeactivate;

		public event EventHandler OnDestroy;

		public event EventHandler OnDblClick;

		public event EventHandler OnCreate;

		public new event EventHandler OnClick;

		public event EventHandler OnActivate;

		/// <summary>
		/// Hidden from the property grid and never written by the designer serializer; reading it
		/// before EndInit throws.
		/// </summary>
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual RenvoTia.LayerCollection Layers
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Layers", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Layers;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual RenvoTia.DrawingObject Drawing
		{
			get
			{
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Drawing", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Drawing;
			}
		}

		public virtual void ResizeOCX()
		{
			if (ocx == null)
				throw new AxHost.InvalidActiveXStateException("ResizeOCX", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.ResizeOCX();
		}

		/// <summary>
		/// Nothing is prepared here; all creation and connection happen in EndInit.
		/// </summary>
		public void BeginInit()
		{
		}

		/// <summary>
		/// Creates the control and connects its events, as AxHost does once it is sited.
		/// </summary>
		public void EndInit()
		{
			// The child is docked and added before it is stored, so it fills this control from the
			// moment events can arrive.
			DecView4.DecView4Control control = new DecView4.DecView4Control();
			control.Dock = DockStyle.Fill;
			Controls.Add(control);
			ocx = control;
			// Bound to this wrapper, so events it delivers are raised here with the wrapper as
			// sender, as the key press test checks.
			eventMulticaster = new AxDecView4EventMulticaster(this);
			// The cast on the next line requires DecView4Control to be a
			// UCOMIConnectionPointContainer; otherwise it throws InvalidCastException and no
			// events are connected.
			Guid iid = typeof(RenvoTia.IDecView4Events).GUID;
			((UCOMIConnectionPointContainer)ocx).FindConnectionPoint(ref iid, out connectionPoint);
			// Each call of EndInit adds another child and replaces ocx, connectionPoint and
			// cookie, so Dispose undoes only the latest Advise.
			connectionPoint.Advise(eventMulticaster, out cookie);
		}

		protected override void Dispose(bool disposing)
		{
			// Runs only on an explicit dispose, and before base.Dispose, which disposes the child
			// controls including the created DecView4Control.
			if (disposing && connectionPoint != null)
			{
				connectionPoint.Unadvise(cookie);
				connectionPoint = null;
			}
			base.Dispose(disposing);
		}


		/// <summary>
		/// Each RaiseOnOn method passes sender and args on unchanged and does nothing when no
		/// handler is attached.
		/// </summary>
		internal void RaiseOnOnPolygonCompleted(object sender, EventArgs e)
		{
			if (OnPolygonCompleted != null)
				OnPolygonCompleted(sender, e);
		}

		internal void RaiseOnOnDistanceMeasured(object sender, EventArgs e)
		{
			if (OnDistanceMeasured != null)
				OnDistanceMeasured(sender, e);
		}

		internal void RaiseOnOnFeatureIndicated(object sender, EventArgs e)
		{
			if (OnFeatureIndicated != null)
				OnFeatureIndicated(sender, e);
		}

		internal void RaiseOnOnViewChanged(object sender, EventArgs e)
		{
			if (OnViewChanged != null)
				OnViewChanged(sender, e);
		}

		internal void RaiseOnOnShouldRedraw(object sender, EventArgs e)
		{
			if (OnShouldRedraw != null)
				OnShouldRedraw(sender, e);
		}

		internal void RaiseOnOnRightClicked(object sender, EventArgs e)
		{
			if (OnRightClicked != null)
				OnRightClicked(sender, e);
		}

		internal void RaiseOnOnCursorMoved(object sender, EventArgs e)
		{
			if (OnCursorMoved != null)
				OnCursorMoved(sender, e);
		}

		internal void RaiseOnOnLeftButtonUp(object sender, EventArgs e)
		{
			if (OnLeftButtonUp != null)
				OnLeftButtonUp(sender, e);
		}

		internal void RaiseOnOnLeftButtonDown(object sender, EventArgs e)
		{
			if (OnLeftButtonDown != null)
				OnLeftButtonDown(sender, e);
		}

		internal void RaiseOnOnPaint(object sender, EventArgs e)
		{
			if (OnPaint != null)
				OnPaint(sender, e);
		}

		/// <summary>
		/// Handlers get this same event object, so a value a handler writes to e.key is still there
		/// for the caller when this returns.
		/// </summary>
		internal void RaiseOnOnKeyPress(object sender, IDecView4Events_OnKeyPressEvent e)
		{
			if (OnKeyPress != null)
				OnKeyPress(sender, e);
		}

		internal void RaiseOnOnDeactivate(object sender, EventArgs e)
		{
			if (OnDeactivate != null)
				OnDeactivate(sender, e);
		}

		internal void RaiseOnOnDestroy(object sender, EventArgs e)
		{
			if (OnDestroy != null)
				OnDestroy(sender, e);
		}

		internal void RaiseOnOnDblClick(object sender, EventArgs e)
		{
			if (OnDblClick != null)
				OnDblClick(sender, e);
		}

		internal void RaiseOnOnCreate(object sender, EventArgs e)
		{
			if (OnCreate != null)
				OnCreate(sender, e);
		}

		internal void RaiseOnOnClick(object sender, EventArgs e)
		{
			if (OnClick != null)
				OnClick(sender, e);
		}

		internal void RaiseOnOnActivate(object sender, EventArgs e)
		{
			if (OnActivate != null)
				OnActivate(sender, e);
		}
	}

	/// <summary>
	/// Unlike the ref short delegate in RenvoTia, this one carries the key inside an object that
	/// travels in and out.
	/// </summary>
	public delegate void IDecView4Events_OnKeyPressEventHandler(object sender, IDecView4Events_OnKeyPressEvent e);

	/// <summary>
	/// The key of a key press; a handler may replace it, and the control keeps the one left here.
	/// </summary>
	public class IDecView4Events_OnKeyPressEvent
	{
		/// <summary>
		/// A plain field that handlers assign directly; in the key press test it holds 65 on the
		/// way in and 66 after the handler.
		/// </summary>
		public short key;

		public IDecView4Events_OnKeyPressEvent(short key)
		{
			this.key = key;
		}
	}
}
