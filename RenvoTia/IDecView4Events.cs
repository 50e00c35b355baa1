/*
 * Declares the control's outgoing dispatch interface, with seventeen methods numbered DispId 1 to
 * 17. It also declares a delegate type for each event, all parameterless except the ref short one
 * for key presses. IDecView4Events_Event exposes the same seventeen names as .NET events. Because
 * the interface is IDispatch-only, the control invokes sink methods by DispId, so the GUID and the
 * ids decide which method runs, not the declaration order. The ComEventInterface attribute ties
 * the event interface to the provider, whose add and remove methods turn each handler into an
 * Advise or Unadvise on the connection point.
 */
namespace RenvoTia
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Outgoing dispatch interface of the map control, implemented by the sinks that receive its
    /// events (IDecView4Events_SinkHelper, AxDecView4EventMulticaster). The Guid is the IID that
    /// IDecView4Events_EventProvider.Init asks the connection point container for.
    /// </summary>
    [ComImport, Guid("0BC35D8C-DBD6-4F11-B65F-728E7E992B39"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IDecView4Events
    {
        /// <summary>
        /// Changing a DispId makes the control reach a different sink method or none, since
        /// dispatch calls match on the number.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void OnPolygonCompleted();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void OnDistanceMeasured();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void OnFeatureIndicated();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void OnViewChanged();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void OnShouldRedraw();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void OnRightClicked();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        void OnCursorMoved();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        void OnLeftButtonUp();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9)]
        void OnLeftButtonDown();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        void OnPaint();
        /// <summary>
        /// The key is passed by reference: the value a sink leaves in it is the key the control
        /// keeps.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        void OnKeyPress([In, Out] ref short key);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void OnDeactivate();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        void OnDestroy();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        void OnDblClick();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        void OnCreate();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(16)]
        void OnClick();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(17)]
        void OnActivate();
    }

    /// <summary>
    /// ComVisible(false) keeps these delegates out of what COM sees; they serve only the .NET event
    /// side.
    /// </summary>
    [ComVisible(false)]
    public delegate void IDecView4Events_OnPolygonCompletedEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnDistanceMeasuredEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnFeatureIndicatedEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnViewChangedEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnShouldRedrawEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnRightClickedEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnCursorMovedEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnLeftButtonUpEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnLeftButtonDownEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnPaintEventHandler();

    /// <summary>
    /// The ref lets a handler's assignment flow back through the [In, Out] argument of OnKeyPress.
    /// Within one multicast delegate, each handler sees the value the one before it left.
    /// </summary>
    [ComVisible(false)]
    public delegate void IDecView4Events_OnKeyPressEventHandler(ref short key);

    [ComVisible(false)]
    public delegate void IDecView4Events_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnDestroyEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnDblClickEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnCreateEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnClickEventHandler();

    [ComVisible(false)]
    public delegate void IDecView4Events_OnActivateEventHandler();

    /// <summary>
    /// The events of IDecView4Events as .NET events. The runtime serves them for a COM object through
    /// IDecView4Events_EventProvider, which the ComEventInterface attribute names.
    /// </summary>
    [ComEventInterface(typeof(IDecView4Events), typeof(IDecView4Events_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IDecView4Events_Event
    {
        /// <summary>
        /// Names and order mirror IDecView4Events. Adding a handler to any of these makes the
        /// provider connect on first use.
        /// </summary>
        event IDecView4Events_OnPolygonCompletedEventHandler OnPolygonCompleted;
        event IDecView4Events_OnDistanceMeasuredEventHandler OnDistanceMeasured;
        event IDecView4Events_OnFeatureIndicatedEventHandler OnFeatureIndicated;
        event IDecView4Events_OnViewChangedEventHandler OnViewChanged;
        event IDecView4Events_OnShouldRedrawEventHandler OnShouldRedraw;
        event IDecView4Events_OnRightClickedEventHandler OnRightClicked;
        event IDecView4Events_OnCursorMovedEventHandler OnCursorMoved;
        event IDecView4Events_OnLeftButtonUpEventHandler OnLeftButtonUp;
        event IDecView4Events_OnLeftButtonDownEventHandler OnLeftButtonDown;
        event IDecView4Events_OnPaintEventHandler OnPaint;
        /// <summary>
        /// OnKeyPress is the only event here whose handler takes a parameter.
        /// </summary>
        event IDecView4Events_OnKeyPressEventHandler OnKeyPress;
        event IDecView4Events_OnDeactivateEventHandler OnDeactivate;
        event IDecView4Events_OnDestroyEventHandler OnDestroy;
        event IDecView4Events_OnDblClickEventHandler OnDblClick;
        event IDecView4Events_OnCreateEventHandler OnCreate;
        event IDecView4Events_OnClickEventHandler OnClick;
        event IDecView4Events_OnActivateEventHandler OnActivate;
    }
}
