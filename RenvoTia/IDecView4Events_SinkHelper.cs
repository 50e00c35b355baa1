/*
 * Receives callbacks from the view's event interface and forwards each one to a matching delegate
 * field, so .NET code can subscribe by assigning handlers to those public fields. Every interface
 * method works the same way: if its delegate field is non-null it invokes that delegate, otherwise
 * it returns without doing anything. The only other state is m_dwCookie, an integer that starts at
 * zero and is never read in this class. Handlers need to be assigned before their events arrive,
 * because a call that finds a null field is dropped, not queued.
 */
using System.Runtime.InteropServices;
namespace RenvoTia
{
    /// <summary>
    /// ClassInterfaceType.None stops the runtime from generating a class interface, so COM clients
    /// see this object only through the interfaces it implements, here IDecView4Events.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IDecView4Events_SinkHelper : IDecView4Events
    {

        /// <summary>
        /// There is one public delegate field per event, and a null field means nobody is
        /// listening. A field may hold a combined (multicast) delegate; invoking it then calls
        /// every handler in order.
        /// </summary>
        public IDecView4Events_OnPolygonCompletedEventHandler m_OnPolygonCompletedDelegate;
        
        public IDecView4Events_OnDistanceMeasuredEventHandler m_OnDistanceMeasuredDelegate;
        
        public IDecView4Events_OnFeatureIndicatedEventHandler m_OnFeatureIndicatedDelegate;
        
        public IDecView4Events_OnViewChangedEventHandler m_OnViewChangedDelegate;
        
        public IDecView4Events_OnShouldRedrawEventHandler m_OnShouldRedrawDelegate;
        
        public IDecView4Events_OnRightClickedEventHandler m_OnRightClickedDelegate;
        
        public IDecView4Events_OnCursorMovedEventHandler m_OnCursorMovedDelegate;
        
        public IDecView4Events_OnLeftButtonUpEventHandler m_OnLeftButtonUpDelegate;
        
        public IDecView4Events_OnLeftButtonDownEventHandler m_OnLeftButtonDownDelegate;
        
        public IDecView4Events_OnPaintEventHandler m_OnPaintDelegate;
        
        public IDecView4Events_OnKeyPressEventHandler m_OnKeyPressDelegate;
        
        public IDecView4Events_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IDecView4Events_OnDestroyEventHandler m_OnDestroyDelegate;
        
        public IDecView4Events_OnDblClickEventHandler m_OnDblClickDelegate;
        
        public IDecView4Events_OnCreateEventHandler m_OnCreateDelegate;
        
        public IDecView4Events_OnClickEventHandler m_OnClickDelegate;
        
        public IDecView4Events_OnActivateEventHandler m_OnActivateDelegate;

        /// <summary>
        /// Public integer the owner can store a value in; this class sets it to zero and never
        /// reads it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create the sink.
        /// </summary>
        internal IDecView4Events_SinkHelper()
        {
            // Every field starts cleared, with no handlers attached and the cookie at zero. These
            // are also the runtime defaults for these field types.
            m_dwCookie = 0;
            m_OnPolygonCompletedDelegate = null;
            m_OnDistanceMeasuredDelegate = null;
            m_OnFeatureIndicatedDelegate = null;
            m_OnViewChangedDelegate = null;
            m_OnShouldRedrawDelegate = null;
            m_OnRightClickedDelegate = null;
            m_OnCursorMovedDelegate = null;
            m_OnLeftButtonUpDelegate = null;
            m_OnLeftButtonDownDelegate = null;
            m_OnPaintDelegate = null;
            m_OnKeyPressDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnDestroyDelegate = null;
            m_OnDblClickDelegate = null;
            m_OnCreateDelegate = null;
            m_OnClickDelegate = null;
            m_OnActivateDelegate = null;
        }

        #region IDecView4Events Members

        public void OnPolygonCompleted()
        {
            // The null check makes an event with no subscriber return quietly instead of throwing
            // NullReferenceException.
            if (m_OnPolygonCompletedDelegate != null)
            {
                // Nothing here catches exceptions, so anything a handler throws propagates out of
                // this method to whoever raised the event.
                m_OnPolygonCompletedDelegate();
                return;
            }
            return;
        }
        

        public void OnDistanceMeasured()
        {
            if (m_OnDistanceMeasuredDelegate != null)
            {
                m_OnDistanceMeasuredDelegate();
                return;
            }
            return;
        }
        

        public void OnFeatureIndicated()
        {
            if (m_OnFeatureIndicatedDelegate != null)
            {
                m_OnFeatureIndicatedDelegate();
                return;
            }
            return;
        }
        

        public void OnViewChanged()
        {
            if (m_OnViewChangedDelegate != null)
            {
                m_OnViewChangedDelegate();
                return;
            }
            return;
        }
        

        public void OnShouldRedraw()
        {
            if (m_OnShouldRedrawDelegate != null)
            {
                m_OnShouldRedrawDelegate();
                return;
            }
            return;
        }
        

        public void OnRightClicked()
        {
            if (m_OnRightClickedDelegate != null)
            {
                m_OnRightClickedDelegate();
                return;
            }
            return;
        }
        

        public void OnCursorMoved()
        {
            if (m_OnCursorMovedDelegate != null)
            {
                m_OnCursorMovedDelegate();
                return;
            }
            return;
        }
        

        public void OnLeftButtonUp()
        {
            if (m_OnLeftButtonUpDelegate != null)
            {
                m_OnLeftButtonUpDelegate();
                return;
            }
            return;
        }
        

        public void OnLeftButtonDown()
        {
            if (m_OnLeftButtonDownDelegate != null)
            {
                m_OnLeftButtonDownDelegate();
                return;
            }
            return;
        }
        

        public void OnPaint()
        {
            if (m_OnPaintDelegate != null)
            {
                m_OnPaintDelegate();
                return;
            }
            return;
        }
        

        /// <summary>
        /// The key argument is passed by reference, so a handler may overwrite it, and the new
        /// value is what a holds when this method returns.
        /// </summary>
        public void OnKeyPress(ref short a)
        {
            if (m_OnKeyPressDelegate != null)
            {
                // With several handlers combined, each one receives the same reference, so a later
                // handler sees the value an earlier one left. For example, if the first sets it to
                // 65 and the second adds 1, a ends as 66.
                m_OnKeyPressDelegate(ref a);
                return;
            }
            return;
        }
        

        public void OnDeactivate()
        {
            if (m_OnDeactivateDelegate != null)
            {
                m_OnDeactivateDelegate();
                return;
            }
            return;
        }
        

        public void OnDestroy()
        {
            if (m_OnDestroyDelegate != null)
            {
                m_OnDestroyDelegate();
                return;
            }
            return;
        }
        

        public void OnDblClick()
        {
            if (m_OnDblClickDelegate != null)
            {
                m_OnDblClickDelegate();
                return;
            }
            return;
        }
        

        public void OnCreate()
        {
            if (m_OnCreateDelegate != null)
            {
                m_OnCreateDelegate();
                return;
            }
            return;
        }
        

        public void OnClick()
        {
            if (m_OnClickDelegate != null)
            {
                m_OnClickDelegate();
                return;
            }
            return;
        }
        

        /// <summary>
        /// Like every method here except OnKeyPress, this forwards a call with no arguments, so the
        /// handler learns only that the event occurred.
        /// </summary>
        public void OnActivate()
        {
            if (m_OnActivateDelegate != null)
            {
                m_OnActivateDelegate();
                return;
            }
            return;
        }
        
        #endregion
    }
}
