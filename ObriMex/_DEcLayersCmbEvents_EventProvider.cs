/*
 * Connects managed handlers to a COM object's outgoing event interface for a layers combo, for
 * five events that share one connection point and one list of sink helpers. The constructor stores
 * the object as a connection point container, and Init finds the connection point the first time a
 * handler is added to any of the five events. Every add creates a new helper, advises it, and
 * stores its cookie with the delegate. Every remove finds the first helper holding an equal
 * delegate for that event and unadvises it. When the shared list drops to empty, or on Dispose,
 * the connection point is released and both fields return to null, so a later add runs Init again.
 */
using System;
using System.Runtime.InteropServices;

namespace ObriMex {
  internal sealed partial class _DEcLayersCmbEvents_EventProvider
    : _DEcLayersCmbEvents_Event, IDisposable {
    public _DEcLayersCmbEvents_EventProvider(object pContainer) {
      // The cast throws InvalidCastException when pContainer does not implement
      // IConnectionPointContainer, so a wrong object is caught at construction.
      m_ConnectionPointContainer
        = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) pContainer;
    }

    /// <summary>
    /// Only the add accessors call this, under the lock and only while m_ConnectionPoint is null.
    /// It sets the connection point and a new empty list as a pair, and both accessors depend on
    /// that pairing.
    /// </summary>
    private void Init() {
      System.Runtime.InteropServices.ComTypes.IConnectionPoint
        mLocal_ConnectionPoint = null;
      Guid mLocal_Guid;
      // These bytes are the interface ID passed to FindConnectionPoint to select the event
      // interface, and they must match the one the COM object exposes.
      mLocal_Guid = new System.Guid(new byte[]{
        0xf9, 0x46, 0x95, 0xa5, 0xb9, 0x5b, 0x60, 0x4b,
        0x92, 0x6a, 0x2c, 0xcc, 0xdc, 0xc0, 0xb8, 0xc9
      });
      // A failing HRESULT comes back as an exception here, before m_ConnectionPoint is assigned,
      // so the next add retries the lookup.
      m_ConnectionPointContainer.FindConnectionPoint(ref mLocal_Guid, out mLocal_ConnectionPoint);
      m_ConnectionPoint = mLocal_ConnectionPoint;
      m_aEventSinkHelpers = new System.Collections.ArrayList();
    }

    public event _DEcLayersCmbEvents_SelectedLayerChangedEventHandler SelectedLayerChanged {
      add {
        // The add and remove accessors of all five events and Dispose lock on the same object, so
        // updates to the shared list and connection point never overlap.
        lock(this) {
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcLayersCmbEvents_SinkHelper eventSinkHelper
            = new _DEcLayersCmbEvents_SinkHelper();
          int mLocal_Cookie;
          // Advise is called before the helper joins the list, so a failed Advise leaves no entry
          // without a cookie.
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          // Unadvise later needs this cookie, and it is the only tie between the list entry and
          // the COM subscription.
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          eventSinkHelper.m_SelectedLayerChangedDelegate = value;
          // Each helper carries exactly one delegate, and the list mixes helpers from all five
          // events. Adding the same delegate twice yields two helpers and two cookies.
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          // The list is null before any add, after the last removal and after Dispose, and a
          // remove then has nothing to do.
          if (m_aEventSinkHelpers == null) return;
          // The count is read before RemoveAt, but the loop breaks immediately after removing, so
          // indexing stays within the shorter list.
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcLayersCmbEvents_SinkHelper eventSinkHelper
              = (_DEcLayersCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            // Helpers for the other four events leave this field null and are skipped. Delegates
            // compare equal by target and method, so a newly created but equal delegate is found.
            if (eventSinkHelper.m_SelectedLayerChangedDelegate != null && eventSinkHelper.m_SelectedLayerChangedDelegate.Equals(value)) {
              m_aEventSinkHelpers.RemoveAt(mLocal_Cnt);
              m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
              // The count here is from before the removal, so 1 means the shared list just became
              // empty. For example, with one SelectedLayerChanged and one LayersComboListClosed
              // handler, removing either sees 2 and keeps the connection, and removing the other
              // then sees 1 and releases it.
              if (eventSinkCount == 1) {
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
      }
    }

    public event _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler LayerPropertiesChanged {
      add {
        lock(this) {
          // Whichever of the five add accessors runs first performs Init, and the others then
          // reuse that connection.
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcLayersCmbEvents_SinkHelper eventSinkHelper
            = new _DEcLayersCmbEvents_SinkHelper();
          int mLocal_Cookie;
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          // Only this event's delegate field is set on the new helper, which is how the remove
          // loops tell the events apart.
          eventSinkHelper.m_LayerPropertiesChangedDelegate = value;
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          if (m_aEventSinkHelpers == null) return;
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcLayersCmbEvents_SinkHelper eventSinkHelper
              = (_DEcLayersCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            if (eventSinkHelper.m_LayerPropertiesChangedDelegate != null && eventSinkHelper.m_LayerPropertiesChangedDelegate.Equals(value)) {
              m_aEventSinkHelpers.RemoveAt(mLocal_Cnt);
              m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
              if (eventSinkCount == 1) {
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
      }
    }

    public event _DEcLayersCmbEvents_SelectedLayerChangingEventHandler SelectedLayerChanging {
      add {
        lock(this) {
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcLayersCmbEvents_SinkHelper eventSinkHelper
            = new _DEcLayersCmbEvents_SinkHelper();
          int mLocal_Cookie;
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          eventSinkHelper.m_SelectedLayerChangingDelegate = value;
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          if (m_aEventSinkHelpers == null) return;
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcLayersCmbEvents_SinkHelper eventSinkHelper
              = (_DEcLayersCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            // Removing a delegate that was never added finds no match, so the list and the
            // connection are left unchanged and nothing is thrown.
            if (eventSinkHelper.m_SelectedLayerChangingDelegate != null && eventSinkHelper.m_SelectedLayerChangingDelegate.Equals(value)) {
              m_aEventSinkHelpers.RemoveAt(mLocal_Cnt);
              m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
              if (eventSinkCount == 1) {
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
      }
    }

    public event _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler LayerPropertiesChanging {
      add {
        lock(this) {
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcLayersCmbEvents_SinkHelper eventSinkHelper
            = new _DEcLayersCmbEvents_SinkHelper();
          int mLocal_Cookie;
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          eventSinkHelper.m_LayerPropertiesChangingDelegate = value;
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          if (m_aEventSinkHelpers == null) return;
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcLayersCmbEvents_SinkHelper eventSinkHelper
              = (_DEcLayersCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            if (eventSinkHelper.m_LayerPropertiesChangingDelegate != null && eventSinkHelper.m_LayerPropertiesChangingDelegate.Equals(value)) {
              m_aEventSinkHelpers.RemoveAt(mLocal_Cnt);
              m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
              if (eventSinkCount == 1) {
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
      }
    }

    public event _DEcLayersCmbEvents_LayersComboListClosedEventHandler LayersComboListClosed {
      add {
        lock(this) {
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcLayersCmbEvents_SinkHelper eventSinkHelper
            = new _DEcLayersCmbEvents_SinkHelper();
          int mLocal_Cookie;
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          eventSinkHelper.m_LayersComboListClosedDelegate = value;
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          if (m_aEventSinkHelpers == null) return;
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcLayersCmbEvents_SinkHelper eventSinkHelper
              = (_DEcLayersCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            if (eventSinkHelper.m_LayersComboListClosedDelegate != null && eventSinkHelper.m_LayersComboListClosedDelegate.Equals(value)) {
              m_aEventSinkHelpers.RemoveAt(mLocal_Cnt);
              m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
              if (eventSinkCount == 1) {
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
              }
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Assigned once in the constructor and never cleared, so Init can look up the connection point
    /// again after a release.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Contains one entry per added handler across all five events, in add order. It is null
    /// exactly when m_ConnectionPoint is null.
    /// </summary>
    private System.Collections.ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// This is non-null only between the first add and the final removal or Dispose, and
    /// Marshal.ReleaseComObject is called on it whenever it is cleared.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

    /// <summary>
    /// Unadvises every sink still attached and releases the connection point.
    /// </summary>
    public void Dispose() {
      // Because it shares the accessors' lock, Dispose cannot run in the middle of an add or
      // remove. Repeated calls find m_ConnectionPoint null and release nothing.
      lock(this) {
        if (m_ConnectionPoint != null) {
          // Each cookie is unadvised whichever event its helper belongs to, before the connection
          // point itself is released.
          foreach (_DEcLayersCmbEvents_SinkHelper eventSinkHelper in m_aEventSinkHelpers) {
            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
          }
          Marshal.ReleaseComObject(m_ConnectionPoint);
          m_ConnectionPoint = null;
          m_aEventSinkHelpers = null;
        }
      }
      // This runs outside the lock and whether or not a connection existed, so it runs even for a
      // provider that never had a handler.
      GC.SuppressFinalize(this);
    }

  }
}
