/*
 * Three sealed classes each implement one event interface and relay every callback to a matching
 * public delegate field. Code holding an instance assigns handlers to those fields. When an
 * interface method is called, the stored delegate runs with the same arguments, and a null field
 * turns the call into a no-op. The Changing callbacks pass a short by ref, so a handler can write
 * a value back to whoever raised the event. The attributes suppress a generated COM class
 * interface and mark each class hidden in the type library.
 */
namespace ObriMex
{

    // Event sink helper for _DEcLayersCmb events
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DEcLayersCmbEvents_SinkHelper : _DEcLayersCmbEvents
    {

        /// <summary>
        /// Each delegate field pairs with one interface method below and starts null; assigning a
        /// handler is the only way a callback reaches code.
        /// </summary>
        public _DEcLayersCmbEvents_SelectedLayerChangedEventHandler m_SelectedLayerChangedDelegate;

        public _DEcLayersCmbEvents_LayerPropertiesChangedEventHandler m_LayerPropertiesChangedDelegate;

        public _DEcLayersCmbEvents_SelectedLayerChangingEventHandler m_SelectedLayerChangingDelegate;

        public _DEcLayersCmbEvents_LayerPropertiesChangingEventHandler m_LayerPropertiesChangingDelegate;

        public _DEcLayersCmbEvents_LayersComboListClosedEventHandler m_LayersComboListClosedDelegate;

        /// <summary>
        /// Set to 0 by the constructor; nothing in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        #region _DEcLayersCmbEvents Member

        /// <summary>
        /// If the delegate is multicast, every attached handler runs in order with the same string.
        /// </summary>
        public void SelectedLayerChanged(string a)
        {
            if ((m_SelectedLayerChangedDelegate != null))
            {
                m_SelectedLayerChangedDelegate(a);
                return;
            }
        }

        /// <summary>
        /// All six arguments are forwarded unchanged and in the same order.
        /// </summary>
        public void LayerPropertiesChanged(string a, string b, int c, int d, short e, short f)
        {
            if ((m_LayerPropertiesChangedDelegate != null))
            {
                m_LayerPropertiesChangedDelegate(a, b, c, d, e, f);
                return;
            }
        }

        /// <summary>
        /// Passing b by ref lets the handler's assignment flow back through this method to the
        /// caller; with several handlers, each sees the value left by the one before, and the last
        /// write wins. With no handler, b returns as it came in.
        /// </summary>
        public void SelectedLayerChanging(string a, ref short b)
        {
            if ((m_SelectedLayerChangingDelegate != null))
            {
                m_SelectedLayerChangingDelegate(a, ref b);
                return;
            }
        }

        /// <summary>
        /// Same by-ref pattern as SelectedLayerChanging: only g is returned to the caller, the
        /// other six arguments are inputs.
        /// </summary>
        public void LayerPropertiesChanging(string a, string b, int c, int d, short e, short f, ref short g)
        {
            if ((m_LayerPropertiesChangingDelegate != null))
            {
                m_LayerPropertiesChangingDelegate(a, b, c, d, e, f, ref g);
                return;
            }
        }

        /// <summary>
        /// Carries no arguments, so a handler learns only that the event happened.
        /// </summary>
        public void LayersComboListClosed()
        {
            if ((m_LayersComboListClosedDelegate != null))
            {
                m_LayersComboListClosedDelegate();
                return;
            }
        }

        #endregion

        // Default constructor
        internal _DEcLayersCmbEvents_SinkHelper()
        {
            // These assignments repeat the field defaults, so a new sink ignores every callback
            // until handlers are assigned.
            m_dwCookie = 0;
            m_SelectedLayerChangedDelegate = null;
            m_LayerPropertiesChangedDelegate = null;
            m_SelectedLayerChangingDelegate = null;
            m_LayerPropertiesChangingDelegate = null;
            m_LayersComboListClosedDelegate = null;
        }
    }


    // Event sink helper for _DEcColorsCmb events
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DEcColorsCmbEvents_SinkHelper : _DEcColorsCmbEvents
    {

        /// <summary>
        /// Like the layers sink: one null-initialized delegate per interface method, invoked only
        /// when set.
        /// </summary>
        public _DEcColorsCmbEvents_SelectedColorChangedEventHandler m_SelectedColorChangedDelegate;

        public _DEcColorsCmbEvents_SelectedColorChangingEventHandler m_SelectedColorChangingDelegate;

        public _DEcColorsCmbEvents_ColorsComboListClosedEventHandler m_ColorsComboListClosedDelegate;

        /// <summary>
        /// Starts at 0 and is not touched elsewhere in this class.
        /// </summary>
        public int m_dwCookie;

        #region _DEcColorsCmbEvents Member

        public void SelectedColorChanged(int a)
        {
            if ((m_SelectedColorChangedDelegate != null))
            {
                m_SelectedColorChangedDelegate(a);
                return;
            }
        }

        /// <summary>
        /// b is by ref, so whatever the handler stores in it, for example 1, is what the caller
        /// reads after the call returns.
        /// </summary>
        public void SelectedColorChanging(int a, ref short b)
        {
            if ((m_SelectedColorChangingDelegate != null))
            {
                m_SelectedColorChangingDelegate(a, ref b);
                return;
            }
        }

        /// <summary>
        /// A null check guards every invocation, so a callback with no handler simply returns.
        /// </summary>
        public void ColorsComboListClosed()
        {
            if ((m_ColorsComboListClosedDelegate != null))
            {
                m_ColorsComboListClosedDelegate();
                return;
            }
        }

        #endregion

        // Default constructor
        internal _DEcColorsCmbEvents_SinkHelper()
        {
            // Resets the cookie and clears the three delegates, matching the default values.
            m_dwCookie = 0;
            m_SelectedColorChangedDelegate = null;
            m_SelectedColorChangingDelegate = null;
            m_ColorsComboListClosedDelegate = null;
        }
    }

    // Event sink helper for _DEcStatusBarEvents events
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DEcStatusBarEvents_SinkHelper : _DEcStatusBarEvents
    {

        /// <summary>
        /// Six delegates, one per status bar callback; each is invoked only when non-null.
        /// </summary>
        public _DEcStatusBarEvents_SBItemLButtonDblClkEventHandler m_SBItemLButtonDblClkDelegate;

        public _DEcStatusBarEvents_SBItemLButtonDownEventHandler m_SBItemLButtonDownDelegate;

        public _DEcStatusBarEvents_SBItemLButtonUpEventHandler m_SBItemLButtonUpDelegate;

        public _DEcStatusBarEvents_SBItemRButtonDownEventHandler m_SBItemRButtonDownDelegate;

        public _DEcStatusBarEvents_SBItemRButtonUpEventHandler m_SBItemRButtonUpDelegate;

        public _DEcStatusBarEvents_SBButtonClickedEventHandler m_SBButtonClickedDelegate;

        /// <summary>
        /// Initialized to 0 in the constructor; no method here uses it.
        /// </summary>
        public int m_dwCookie;

        #region _DEcStatusBarEvents Member

        /// <summary>
        /// The five button callbacks share one three-int signature and pass a, b and c through
        /// untouched, so the same handler method can be attached to several of these fields.
        /// </summary>
        public void SBItemLButtonDblClk(int a, int b, int c)
        {
            if ((m_SBItemLButtonDblClkDelegate != null))
            {
                m_SBItemLButtonDblClkDelegate(a, b, c);
                return;
            }
        }

        public void SBItemLButtonDown(int a, int b, int c)
        {
            if ((m_SBItemLButtonDownDelegate != null))
            {
                m_SBItemLButtonDownDelegate(a, b, c);
                return;
            }
        }

        public void SBItemLButtonUp(int a, int b, int c)
        {
            if ((m_SBItemLButtonUpDelegate != null))
            {
                m_SBItemLButtonUpDelegate(a, b, c);
                return;
            }
        }

        public void SBItemRButtonDown(int a, int b, int c)
        {
            if ((m_SBItemRButtonDownDelegate != null))
            {
                m_SBItemRButtonDownDelegate(a, b, c);
                return;
            }
        }

        public void SBItemRButtonUp(int a, int b, int c)
        {
            if ((m_SBItemRButtonUpDelegate != null))
            {
                m_SBItemRButtonUpDelegate(a, b, c);
                return;
            }
        }

        /// <summary>
        /// Unlike the item callbacks, this one forwards a single int.
        /// </summary>
        public void SBButtonClicked(int a)
        {
            if ((m_SBButtonClickedDelegate != null))
            {
                m_SBButtonClickedDelegate(a);
                return;
            }
        }

        #endregion

        // Default constructor
        internal _DEcStatusBarEvents_SinkHelper()
        {
            // Clears every delegate, so until a handler is assigned each callback returns without
            // effect.
            m_dwCookie = 0;
            m_SBItemLButtonDblClkDelegate = null;
            m_SBItemLButtonDownDelegate = null;
            m_SBItemLButtonUpDelegate = null;
            m_SBItemRButtonDownDelegate = null;
            m_SBItemRButtonUpDelegate = null;
            m_SBButtonClickedDelegate = null;
        }
    }
}
