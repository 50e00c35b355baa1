/*
 * Implements IDecView4Events_Event explicitly on the provider. Each of the seventeen events has
 * accessors that only call the provider's public add_ or remove_ method for that event. Because
 * the implementation is explicit, these events can be reached only through an
 * IDecView4Events_Event reference, as the test does by reflecting over that interface. Locking,
 * the lazy connect on the first add and the disconnect on the last remove all live in the add_ and
 * remove_ methods, so the accessors keep no state of their own.
 */
namespace RenvoTia {
    
    
    /// <summary>
    /// The events of IDecView4Events_Event, each accessor handing the handler to the add_ or
    /// remove_ method of the same name.
    /// </summary>
    internal sealed partial class IDecView4Events_EventProvider {

        /// <summary>
        /// Through the class type, callers see add_OnPolygonCompleted and remove_OnPolygonCompleted
        /// rather than this event.
        /// </summary>
        event IDecView4Events_OnPolygonCompletedEventHandler IDecView4Events_Event.OnPolygonCompleted {
            add { add_OnPolygonCompleted(value); }
            // Removing a handler that was never added reaches the remove_ method, which finds no
            // match and changes nothing.
            remove { remove_OnPolygonCompleted(value); }
        }

        event IDecView4Events_OnDistanceMeasuredEventHandler IDecView4Events_Event.OnDistanceMeasured {
            add { add_OnDistanceMeasured(value); }
            remove { remove_OnDistanceMeasured(value); }
        }

        event IDecView4Events_OnFeatureIndicatedEventHandler IDecView4Events_Event.OnFeatureIndicated {
            add { add_OnFeatureIndicated(value); }
            remove { remove_OnFeatureIndicated(value); }
        }

        event IDecView4Events_OnViewChangedEventHandler IDecView4Events_Event.OnViewChanged {
            add { add_OnViewChanged(value); }
            remove { remove_OnViewChanged(value); }
        }

        event IDecView4Events_OnShouldRedrawEventHandler IDecView4Events_Event.OnShouldRedraw {
            add { add_OnShouldRedraw(value); }
            remove { remove_OnShouldRedraw(value); }
        }

        event IDecView4Events_OnRightClickedEventHandler IDecView4Events_Event.OnRightClicked {
            add { add_OnRightClicked(value); }
            remove { remove_OnRightClicked(value); }
        }

        event IDecView4Events_OnCursorMovedEventHandler IDecView4Events_Event.OnCursorMoved {
            add { add_OnCursorMoved(value); }
            remove { remove_OnCursorMoved(value); }
        }

        event IDecView4Events_OnLeftButtonUpEventHandler IDecView4Events_Event.OnLeftButtonUp {
            add { add_OnLeftButtonUp(value); }
            remove { remove_OnLeftButtonUp(value); }
        }

        event IDecView4Events_OnLeftButtonDownEventHandler IDecView4Events_Event.OnLeftButtonDown {
            add { add_OnLeftButtonDown(value); }
            remove { remove_OnLeftButtonDown(value); }
        }

        event IDecView4Events_OnPaintEventHandler IDecView4Events_Event.OnPaint {
            add { add_OnPaint(value); }
            remove { remove_OnPaint(value); }
        }

        event IDecView4Events_OnKeyPressEventHandler IDecView4Events_Event.OnKeyPress {
            // The ref short handler goes straight to add_OnKeyPress, which stores it in the key
            // press slot of a new sink.
            add { add_OnKeyPress(value); }
            remove { remove_OnKeyPress(value); }
        }

        event IDecView4Events_OnDeactivateEventHandler IDecView4Events_Event.OnDeactivate {
            add { add_OnDeactivate(value); }
            remove { remove_OnDeactivate(value); }
        }

        event IDecView4Events_OnDestroyEventHandler IDecView4Events_Event.OnDestroy {
            add { add_OnDestroy(value); }
            remove { remove_OnDestroy(value); }
        }

        event IDecView4Events_OnDblClickEventHandler IDecView4Events_Event.OnDblClick {
            add { add_OnDblClick(value); }
            remove { remove_OnDblClick(value); }
        }

        event IDecView4Events_OnCreateEventHandler IDecView4Events_Event.OnCreate {
            add { add_OnCreate(value); }
            remove { remove_OnCreate(value); }
        }

        event IDecView4Events_OnClickEventHandler IDecView4Events_Event.OnClick {
            add { add_OnClick(value); }
            remove { remove_OnClick(value); }
        }

        event IDecView4Events_OnActivateEventHandler IDecView4Events_Event.OnActivate {
            add { add_OnActivate(value); }
            remove { remove_OnActivate(value); }
        }

    }
}
