/*
 * Connects managed handlers to a COM object's outgoing event interface for a colors combo, for
 * three events. The constructor only stores the object as a connection point container. The
 * connection point is looked up by Init when the first handler of any event is added. Each added
 * handler gets its own sink helper, which is registered with Advise and kept in one shared list
 * together with its cookie, so that a removal can Unadvise exactly that subscription. When the
 * last helper is removed, or on Dispose, the connection point is released and both fields are
 * nulled, so a later add starts over with Init.
 */
using System;
using System.Runtime.InteropServices;

namespace ObriMex {
  internal sealed partial class _DEcColorsCmbEvents_EventProvider
    : _DEcColorsCmbEvents_Event, IDisposable {
    public _DEcColorsCmbEvents_EventProvider(object pContainer) {
      // The cast throws InvalidCastException if pContainer does not implement
      // IConnectionPointContainer, so a wrong object fails at construction rather than on the
      // first add.
      m_ConnectionPointContainer
        = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) pContainer;
    }

    /// <summary>
    /// Runs only from an add accessor, under the lock, while m_ConnectionPoint is null. It sets the
    /// connection point and a fresh empty list together, and the accessors rely on the two being
    /// null or non-null at the same time.
    /// </summary>
    private void Init() {
      System.Runtime.InteropServices.ComTypes.IConnectionPoint
        mLocal_ConnectionPoint = null;
      Guid mLocal_Guid;
      // These bytes form the interface ID that FindConnectionPoint uses to pick the event
      // interface, so they must match the one the COM object exposes.
      mLocal_Guid = new System.Guid(new byte[]{
        0xc8, 0x70, 0x2f, 0xd7, 0xf2, 0x26, 0xc9, 0x4f,
        0x94, 0x8e, 0xc3, 0x5e, 0xdd, 0xf5, 0x9f, 0xb6
      });
      // A failing HRESULT surfaces here as an exception, which leaves m_ConnectionPoint null, so
      // the next add tries Init again.
      m_ConnectionPointContainer.FindConnectionPoint(ref mLocal_Guid, out mLocal_ConnectionPoint);
      m_ConnectionPoint = mLocal_ConnectionPoint;
      m_aEventSinkHelpers = new System.Collections.ArrayList();
    }

    public event _DEcColorsCmbEvents_SelectedColorChangedEventHandler SelectedColorChanged {
      add {
        lock(this) {
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcColorsCmbEvents_SinkHelper eventSinkHelper
            = new _DEcColorsCmbEvents_SinkHelper();
          int mLocal_Cookie;
          // Advise runs before the helper is stored, so if it throws, the list gets no entry
          // without a cookie.
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          // The cookie is the only link between this list entry and the COM subscription, and
          // Unadvise needs it.
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          eventSinkHelper.m_SelectedColorChangedDelegate = value;
          // Adding the same delegate twice creates two helpers with two cookies, and each remove
          // takes out only the first match.
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          // The list is null before the first add and after the last removal or Dispose, so a
          // remove at those times does nothing.
          if (m_aEventSinkHelpers == null) return;
          // The count is taken before RemoveAt, but the loop breaks right after removing, so the
          // shorter list is never read past its end.
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcColorsCmbEvents_SinkHelper eventSinkHelper
              = (_DEcColorsCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            // Helpers created for the other two events have this field null and are skipped.
            // Delegate equality compares target and method, so an equal delegate created anew
            // still matches.
            if (eventSinkHelper.m_SelectedColorChangedDelegate != null && eventSinkHelper.m_SelectedColorChangedDelegate.Equals(value)) {
              m_aEventSinkHelpers.RemoveAt(mLocal_Cnt);
              m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
              // eventSinkCount is the count from before the removal, so 1 means the list is now
              // empty. For example, with two handlers added, the first remove sees 2 and keeps the
              // connection, and the second sees 1 and releases it.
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

    public event _DEcColorsCmbEvents_SelectedColorChangingEventHandler SelectedColorChanging {
      add {
        lock(this) {
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcColorsCmbEvents_SinkHelper eventSinkHelper
            = new _DEcColorsCmbEvents_SinkHelper();
          int mLocal_Cookie;
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          eventSinkHelper.m_SelectedColorChangingDelegate = value;
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          if (m_aEventSinkHelpers == null) return;
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcColorsCmbEvents_SinkHelper eventSinkHelper
              = (_DEcColorsCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            if (eventSinkHelper.m_SelectedColorChangingDelegate != null && eventSinkHelper.m_SelectedColorChangingDelegate.Equals(value)) {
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

    public event _DEcColorsCmbEvents_ColorsComboListClosedEventHandler ColorsComboListClosed {
      add {
        lock(this) {
          if (m_ConnectionPoint == null) {
            Init();
          }
          _DEcColorsCmbEvents_SinkHelper eventSinkHelper
            = new _DEcColorsCmbEvents_SinkHelper();
          int mLocal_Cookie;
          m_ConnectionPoint.Advise(eventSinkHelper, out mLocal_Cookie);
          eventSinkHelper.m_dwCookie=mLocal_Cookie;
          eventSinkHelper.m_ColorsComboListClosedDelegate = value;
          m_aEventSinkHelpers.Add(eventSinkHelper);
        }
      }
      remove {
        lock(this) {
          if (m_aEventSinkHelpers == null) return;
          int eventSinkCount
            = m_aEventSinkHelpers.Count;
          for(int mLocal_Cnt = 0; mLocal_Cnt < eventSinkCount; mLocal_Cnt++) {
            _DEcColorsCmbEvents_SinkHelper eventSinkHelper
              = (_DEcColorsCmbEvents_SinkHelper) m_aEventSinkHelpers[mLocal_Cnt];
            if (eventSinkHelper.m_ColorsComboListClosedDelegate != null && eventSinkHelper.m_ColorsComboListClosedDelegate.Equals(value)) {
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
    /// Set once in the constructor and kept through every release, so Init can find the connection
    /// point again later.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Holds one helper per added handler, for any of the three events, in add order. It is null
    /// whenever m_ConnectionPoint is null.
    /// </summary>
    private System.Collections.ArrayList m_aEventSinkHelpers;
    private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

    /// <summary>
    /// Unadvises every sink still attached and releases the connection point.
    /// </summary>
    public void Dispose() {
      // Uses the same lock as the accessors, so Dispose cannot interleave with an add or remove. A
      // second call, or a call before any add, finds m_ConnectionPoint null and skips the release.
      lock(this) {
        if (m_ConnectionPoint != null) {
          foreach (_DEcColorsCmbEvents_SinkHelper eventSinkHelper in m_aEventSinkHelpers) {
            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
          }
          Marshal.ReleaseComObject(m_ConnectionPoint);
          m_ConnectionPoint = null;
          m_aEventSinkHelpers = null;
        }
      }
      GC.SuppressFinalize(this);
    }

  }
}
