/*
 * Declares COM interop bindings for a command bar object and a status bar object, along with the
 * outgoing event interface of each and a provider class that connects .NET event handlers to COM
 * connection points. Calls on DEcCmdBar and EcStatusBar reach the COM object by DispId, and each
 * interface's ComEventInterface attribute names its source interface and its provider. When a
 * handler is added, the provider looks up the connection point on the container by the event
 * interface GUID the first time it is needed. It then advises a new sink helper holding that
 * delegate and keeps the helper, with its cookie, in one list shared by all events. Removing the
 * last helper, or disposing, unadvises and releases the connection point so that a later
 * subscription starts again through Init.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ObriMex
{
	/// <summary>
	/// Dispatchable COM interface for the command bar object. Each member's DispId identifies it to
	/// the COM object. ComEventInterface pairs this interface with _DEcCmdBarEvents as its source
	/// interface and with _DEcCmdBarEvents_EventProvider as the class that wires .NET handlers to
	/// it.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[ComImport()]
	[Guid("53E70C49-9E25-47F6-90F6-551CAFE153B1")]
	[ComEventInterface(typeof(_DEcCmdBarEvents), typeof(_DEcCmdBarEvents_EventProvider))]
	public interface DEcCmdBar
	{
		/// <summary>
		/// Read-only string property returned as a BSTR. Its getter is flagged non-browsable in the
		/// type library, which hides it from browsers without changing how it is called.
		/// </summary>
		[DispId(5)]
		string UserName
		{
			[DispId(5), TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		/// <summary>
		/// C# has no named indexed properties, so the indexed COM property is exposed as a
		/// get_/set_ method pair. Both methods share DispId 10, which makes them the read half and
		/// the write half of one property.
		/// </summary>
		[DispId(10)]
		string get_CommandParameter(int index);

		/// <summary>
		/// The new value goes in as an in-only BSTR named RHS, the right-hand side of the
		/// assignment. Index selects the same slot that get_CommandParameter reads.
		/// </summary>
		[DispId(10)]
		void set_CommandParameter(int index, 
		[param: MarshalAs(UnmanagedType.BStr), In] string RHS) ;

		/// <summary>
		/// Same get_/set_ pattern as CommandParameter, with both halves of the indexed BitmapFile
		/// property sharing DispId 15.
		/// </summary>
		[DispId(15)]
		string get_BitmapFile(int index);
		[DispId(15)]
		void set_BitmapFile(int index, [param: MarshalAs(UnmanagedType.BStr), In] string RHS);

		[DispId(20)]
		int RegisterExternalCommand([MarshalAs(UnmanagedType.BStr), In] string Key, 
		[param: MarshalAs(UnmanagedType.BStr), In] string Command, 
		[param: MarshalAs(UnmanagedType.BStr), In] string Parm);

		/// <summary>
		/// The Key string passed here is the same parameter name taken by DeleteItem, GetItem,
		/// ShowItem and the Assign...2Key methods. Type travels as an unsigned 32-bit value, and
		/// Rows and Columns as signed ints.
		/// </summary>
		[DispId(30)]
		int CreateItem([MarshalAs(UnmanagedType.BStr), In] string Key, 
		uint Type, 
		[MarshalAs(UnmanagedType.BStr), In] string Label, 
		int Rows, 
		int Columns);

		[DispId(31)]
		void DeleteItem([MarshalAs(UnmanagedType.BStr), In] string Key);

		[DispId(32)]
		string GetItem([MarshalAs(UnmanagedType.BStr), In] string Key, 
		int Property) ;

		[DispId(33)]
		void CommitChanges();

		/// <summary>
		/// bShow is a plain int, not a bool, so the number the caller passes reaches the COM object
		/// unchanged, with no boolean marshaling.
		/// </summary>
		[DispId(34)]
		void ShowItem([MarshalAs(UnmanagedType.BStr), In] string Key, 
		int bShow);

		[DispId(35)]
		void CreateGroup([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Caption);

		[DispId(36)]
		void AddItemToGroup([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Key);

		[DispId(37)]
		void RemoveItemFromGroup([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Key);

		[DispId(38)]
		void AssignBitmap2Key([MarshalAs(UnmanagedType.BStr), In] string Key, 
		[MarshalAs(UnmanagedType.BStr), In] string FileName);

		[DispId(39)]
		void AssignCommandParm2Key([MarshalAs(UnmanagedType.BStr), In] string Key, 
		[MarshalAs(UnmanagedType.BStr), In] string Def);

		[DispId(41)]
		void AssignCommandParm2GroupKey([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Key, 
		[MarshalAs(UnmanagedType.BStr), In] string Def);

		[DispId(42)]
		void AssignBitmap2GroupKey([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Key, 
		[MarshalAs(UnmanagedType.BStr), In] string FileName);

		[DispId(43)]
		void AssignCommandParm2Group([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Def);

		[DispId(44)]
		void AssignBitmap2Group([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string FileName);

		/// <summary>
		/// Unlike the int flags that ShowItem takes, Show is a C# bool. By default, COM interop
		/// marshals it as a VARIANT_BOOL.
		/// </summary>
		[DispId(45)]
		void SetShowInGroup([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Key, bool Show);

        /// <summary>
        /// Write-only members modeled as set_ methods, with no matching getter in this interface.
        /// </summary>
        [DispId(46)]
		void set_Language(int Language);

        [DispId(47)]
		void set_Profile(int phKey);

        [DispId(48)]
		void Add([MarshalAs(UnmanagedType.BStr), In] string Item);

		[DispId(49)]
		void Remove([MarshalAs(UnmanagedType.BStr), In] string Item);

		[DispId(50)]
		void AddItemsFromFile([MarshalAs(UnmanagedType.BStr), In] string File);

		/// <summary>
		/// Same signature as ShowItem, but with its own DispId 52 instead of 34, so the two calls
		/// reach different members of the COM object.
		/// </summary>
		[DispId(52)]
		void ShowItemByName([MarshalAs(UnmanagedType.BStr), In] string Key, 
		int bShow);

		[DispId(53)]
		void SetOptions(int Options);

		[DispId(54)]
		void SetItemRgnMask([MarshalAs(UnmanagedType.BStr), In] string Key, 
		[MarshalAs(UnmanagedType.BStr), In] string Mask);

		/// <summary>
		/// The four SetItemRgnMask variants share the Mask argument and differ in whether they
		/// address a key, a group, or a group and key together.
		/// </summary>
		[DispId(55)]
		void SetItemRgnMask2Key([MarshalAs(UnmanagedType.BStr), In] string Key, 
		[MarshalAs(UnmanagedType.BStr), In] string Mask);

		[DispId(56)]
		void SetItemRgnMask2Group([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Mask);

		[DispId(57)]
		void SetItemRgnMask2GroupKey([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Key, 
		[MarshalAs(UnmanagedType.BStr), In] string Mask);

		[DispId(58)]
		void ForceLoadSettings();

		[DispId(59)]
		void Clear();

		[DispId(60)]
		void AssignUserData([MarshalAs(UnmanagedType.BStr), In] string Item, 
		[MarshalAs(UnmanagedType.BStr), In] string Data);
	}

	/// <summary>
	/// Outgoing event interface that the command bar fires. It is declared IUnknown-based, so sinks
	/// are laid out and called through the vtable in declaration order, and it is hidden and
	/// restricted in the type library. Its GUID is the one the provider's Init passes to
	/// FindConnectionPoint.
	/// </summary>
	[ComImport()]
	[Guid("15D5F387-9B3B-4E68-9C42-D9EDF87A4BFC")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FRestricted)]
	public interface _DEcCmdBarEvents
	{
		[DispId(01)]
		void CmdBarItemClicked([MarshalAs(UnmanagedType.BStr), In] string Item);

		[DispId(02)]
		void CmdBarGroupItemClicked([MarshalAs(UnmanagedType.BStr), In] string Group, 
		[MarshalAs(UnmanagedType.BStr), In] string Item);

		/// <summary>
		/// NewFolder is passed by reference, so a handler can overwrite it and the changed value
		/// travels back to the object raising the event.
		/// </summary>
		[DispId(03)]
		void CmdBarFolderChanging(ref int NewFolder);

		[DispId(04)]
		void CmdBarFolderChanged(int NewFolder);

		[DispId(05)]
		void CmdBarItemChanging([MarshalAs(UnmanagedType.BStr), In] string Key);
	}

	/// <summary>
	/// Implements the .NET event interface for _DEcCmdBarEvents by turning each add into an Advise
	/// and each remove into an Unadvise on one connection point. All five events share a single
	/// list of sink helpers and that one connection point. Every accessor and Dispose locks this
	/// instance, so they do not run concurrently with one another.
	/// </summary>
	internal sealed class _DEcCmdBarEvents_EventProvider : _DEcCmdBarEvents_Event, IDisposable
	{
		/// <summary>
		/// Set by the constructor and kept for the provider's whole life, so Init can look up the
		/// connection point again after it has been released.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one sink helper per added handler, across all five events. It is null until the
		/// first add, and null again after the last remove or Dispose, which is why every remove
		/// checks it first.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null until the first subscription; a null value is what makes each add accessor call
		/// Init.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Finds the connection point by the event interface GUID, which must match the Guid
		/// attribute on _DEcCmdBarEvents, and starts a fresh, empty helper list. Both fields are
		/// assigned together, so they become non-null as a pair.
		/// </summary>
		private void Init()
		{
			IConnectionPoint connectionPoint = null;
			Guid eventsGuid = new Guid("15D5F387-9B3B-4E68-9C42-D9EDF87A4BFC");
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Each added handler gets its own sink helper, advised separately. Adding the same
		/// delegate twice therefore creates two connections with two cookies.
		/// </summary>
		public event _DEcCmdBarEvents_CmdBarItemClickedEventHandler CmdBarItemClicked
		{
			add
			{
				lock (this)
				{
					// Connects lazily on first use. After the last handler is removed, or after
					// Dispose, this runs again and reattaches through the stored container.
					if (m_ConnectionPoint == null)
						Init();
					_DEcCmdBarEvents_SinkHelper sinkHelper = new _DEcCmdBarEvents_SinkHelper();
					int cookie = 0;
					// Advise registers the helper with the COM object and hands back a cookie. The
					// cookie is stored on the helper so that remove and Dispose can pass it to
					// Unadvise.
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					// Only this event's delegate field is assigned here. That is how remove for
					// this event tells its own helpers apart in the shared list.
					sinkHelper.m_CmdBarItemClickedDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					// Nothing to remove when no handler was ever added, or when the connection has
					// already been torn down.
					if (m_aEventSinkHelpers == null)
						return;
					// count is read before RemoveAt, and the loop breaks right after the removal,
					// so the shrinking list is never indexed past its end. count also keeps the
					// pre-removal size for the release check below.
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcCmdBarEvents_SinkHelper sinkHelper = (_DEcCmdBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Helpers whose field for this event is null belong to other events and
						// are skipped. Delegate Equals compares target and method, so a new
						// delegate for the same method on the same object still matches. Only the
						// first match is removed, which leaves duplicate subscriptions in place.
						// If nothing matches, the loop ends and nothing changes.
						if (sinkHelper.m_CmdBarItemClickedDelegate != null && sinkHelper.m_CmdBarItemClickedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							// count is the size before removal, so this holds only when the
							// removed helper was the last in the shared list. Example: with one
							// CmdBarItemClicked and one CmdBarFolderChanged handler, count is 2
							// and removing either keeps the connection. Removing the remaining
							// handler sees count 1 and releases the connection point.
							if (count <= 1)
							{
								// Releasing the wrapper and nulling both fields returns the
								// provider to its initial state, so the next add calls Init again.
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
		/// Same scheme as CmdBarItemClicked, keyed on the group-item delegate field of the helper.
		/// </summary>
		public event _DEcCmdBarEvents_CmdBarGroupItemClickedEventHandler CmdBarGroupItemClicked
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcCmdBarEvents_SinkHelper sinkHelper = new _DEcCmdBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_CmdBarGroupItemClickedDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcCmdBarEvents_SinkHelper sinkHelper = (_DEcCmdBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Matches only helpers created by this event's add, because the other
						// accessors leave this field unassigned.
						if (sinkHelper.m_CmdBarGroupItemClickedDelegate != null && sinkHelper.m_CmdBarGroupItemClickedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// Handlers added here are the ones that receive the folder number by reference.
		/// </summary>
		public event _DEcCmdBarEvents_CmdBarFolderChangingEventHandler CmdBarFolderChanging
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcCmdBarEvents_SinkHelper sinkHelper = new _DEcCmdBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_CmdBarFolderChangingDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcCmdBarEvents_SinkHelper sinkHelper = (_DEcCmdBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						// The same last-helper rule applies: the connection point is released only
						// when this removal empties the whole shared list, not just this event's
						// handlers.
						if (sinkHelper.m_CmdBarFolderChangingDelegate != null && sinkHelper.m_CmdBarFolderChangingDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// Unlike CmdBarFolderChanging, this event passes the folder number by value, so a handler
		/// cannot change it.
		/// </summary>
		public event _DEcCmdBarEvents_CmdBarFolderChangedEventHandler CmdBarFolderChanged
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcCmdBarEvents_SinkHelper sinkHelper = new _DEcCmdBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_CmdBarFolderChangedDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcCmdBarEvents_SinkHelper sinkHelper = (_DEcCmdBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (sinkHelper.m_CmdBarFolderChangedDelegate != null && sinkHelper.m_CmdBarFolderChangedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// Last of the five command bar events; its helpers share the same list and cookie handling
		/// as the others.
		/// </summary>
		public event _DEcCmdBarEvents_CmdBarItemChangingEventHandler CmdBarItemChanging
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcCmdBarEvents_SinkHelper sinkHelper = new _DEcCmdBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_CmdBarItemChangingDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcCmdBarEvents_SinkHelper sinkHelper = (_DEcCmdBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (sinkHelper.m_CmdBarItemChangingDelegate != null && sinkHelper.m_CmdBarItemChangingDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// The container is cast at construction, so an object without IConnectionPointContainer
		/// fails here with InvalidCastException rather than at the first subscription. No
		/// connection is made yet; that waits for the first add.
		/// </summary>
		public _DEcCmdBarEvents_EventProvider(object connectionPointContainer)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)connectionPointContainer;
		}

		/// <summary>
		/// Unadvises every sink still attached, releases the connection point and suppresses
		/// finalization.
		/// </summary>
		public void Dispose()
		{
			lock (this)
			{
				// A null connection point means nothing is attached, so a second Dispose does
				// nothing.
				if (m_ConnectionPoint != null)
				{
					if (m_aEventSinkHelpers != null)
					{
						// Unadvise needs the connection point, so every remaining cookie is
						// unadvised before the connection point itself is released.
						foreach (_DEcCmdBarEvents_SinkHelper sinkHelper in m_aEventSinkHelpers)
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
					}
					Marshal.ReleaseComObject(m_ConnectionPoint);
					m_ConnectionPoint = null;
					// With both fields null, a later add would reconnect through Init.
					m_aEventSinkHelpers = null;
				}
			}
			// Runs outside the lock, after teardown has finished.
			GC.SuppressFinalize(this);
		}
	}

	/// <summary>
	/// Status bar counterpart of DEcCmdBar, paired through ComEventInterface with
	/// _DEcStatusBarEvents and its provider. Many members share names with the command bar's, but
	/// their DispIds differ, so the two interfaces are not interchangeable.
	/// </summary>
	[Guid("F0001FEC-FD34-49F4-B3FC-4CCEDFDFC363"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[ComImport()]
	[ComEventInterface(typeof(_DEcStatusBarEvents), typeof(_DEcStatusBarEvents_EventProvider))]
	public interface EcStatusBar
	{
        /// <summary>
        /// Here the get_/set_ properties are keyed by a string rather than an int. Key is optional
        /// when calling the getter from C#, while the setter requires it. Without MarshalAs, Key
        /// uses the default COM string marshaling, which is BSTR.
        /// </summary>
        [DispId(0xa)]
        string get_CommandParameter(string Key = "");

        [DispId(0xa)]
		void set_CommandParameter([In] string Key, [In, MarshalAs(UnmanagedType.BStr)] string RHS);

		[DispId(0xf)]
		string get_BitmapFile(string Key = "");
        [DispId(0xf)]
		void set_BitmapFile([In] string Key, [In, MarshalAs(UnmanagedType.BStr)] string RHS);

        [DispId(0x16)]
        int RegisterExternalCommand([In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Command, [In, MarshalAs(UnmanagedType.BStr)] string Parm);

        [DispId(30)]
        int CreateItem(
          [In, MarshalAs(UnmanagedType.BStr)] string Key, 
          [In] uint Type, 
          [In, MarshalAs(UnmanagedType.BStr)]string Label, 
          [In]int Rows, 
          [In]int Columns);

        /// <summary>
        /// Takes CreateItem's parameters plus a trailing KeyButton int.
        /// </summary>
        [DispId(0x1f)]
        int CreateItemEx(
            [In, MarshalAs(UnmanagedType.BStr)] 
            string Key,
             [In] 
            uint Type, 
            [In, MarshalAs(UnmanagedType.BStr)] 
            string Label, 
            [In]int Rows, 
            [In]int Columns,
            [In]int KeyButton);


        [DispId(0x20)]
        int AddBmpFitItem([In, MarshalAs(UnmanagedType.BStr)] string Key, [In] uint Type, [In, MarshalAs(UnmanagedType.BStr)] string Label, [In]int Rows, [In]int Columns, [In]int KeyButton);

        [DispId(0x21)]
        int UpdateBmpFitItem([In, MarshalAs(UnmanagedType.BStr)] string Key);

        [DispId(0x1b)]
        void AssignItemToolTip([In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Text);

        /// <summary>
        /// Same key-and-text pair as AssignItemToolTip, but under its own DispId.
        /// </summary>
        [DispId(0x1c)]
        void AssignItemToolTipExten([In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Text);

        /// <summary>
        /// Read/write unsigned property without an index, split into a get_/set_ pair that shares
        /// DispId 0x1d.
        /// </summary>
        [DispId(0x1d)]
        uint get_ItemHoverDelay();
        [DispId(0x1d)]
        void set_ItemHoverDelay([In] uint time);

		[DispId(0x1f)]
		string GetItem([In, MarshalAs(UnmanagedType.BStr)] string Key, [In]int Property) ;

		[DispId(0x20)]
		void CommitChanges();

		[DispId(0x21)]
		void ShowItem([In, MarshalAs(UnmanagedType.BStr)] string Key, [In]int bShow);

		[DispId(0x22)]
		void CreateGroup([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Caption);

		[DispId(0x23)]
		void AddItemToGroup([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Key);

		[DispId(0x24)]
		void RemoveItemFromGroup([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Key);

		[DispId(0x25)]
		void AssignBitmap2Key([In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string FileName);

		[DispId(0x26)]
		void AssignCommandParm2Key([In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Def);

		[DispId(0x27)]
		void AssignCommandParm2GroupKey([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Def);

        [DispId(0x28)]
        void AssignBitmap2GroupKey([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(0x29)]
        void AssignCommandParm2Group([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Def);

        [DispId(0x2a)]
        void AssignBitmap2Group([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(0x2b)]
        void SetShowInGroup([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Key, bool Show);

        /// <summary>
        /// The two colors are passed as unsigned 32-bit values, background first and then
        /// foreground.
        /// </summary>
        [DispId(0x1e)]
        void AssignItemColor([In, MarshalAs(UnmanagedType.BStr)] string Key, [In] uint background, [In] uint Foreground);

        [DispId(0x2d)]
        void set_Language(int Language);

        [DispId(0x2f)]
        void set_Profile(int phKey);

        [DispId(0x30)]
        void Add([In, MarshalAs(UnmanagedType.BStr)] string Item);

		[DispId(0x31)]
		void Remove([In, MarshalAs(UnmanagedType.BStr)] string Item);

		/// <summary>
		/// Written in decimal while its neighbors use hex. 50 is 0x32, which follows Remove at
		/// 0x31.
		/// </summary>
		[DispId(50)]
		void AddItemsFromFile([MarshalAs(UnmanagedType.BStr), In] string File);

        [DispId(0x35)]
        void ShowItemByName([In, MarshalAs(UnmanagedType.BStr)] string Key, [In]int bShow);

        [DispId(0x36)]
        void SetOptions([In]int Options);

        [DispId(0x37)]
        void SetItemRgnMask([In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Mask);

        [DispId(0x38)]
        void SetItemRgnMask2Key([In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Mask);

        [DispId(0x39)]
        void SetItemRgnMask2Group([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Mask);

        [DispId(0x3a)]
        void SetItemRgnMask2GroupKey([In, MarshalAs(UnmanagedType.BStr)] string Group, [In, MarshalAs(UnmanagedType.BStr)] string Key, [In, MarshalAs(UnmanagedType.BStr)] string Mask);

        [DispId(0x3b)]
        void ForceLoadSettings();

        [DispId(0x3d)]
        void AssignUserData([In, MarshalAs(UnmanagedType.BStr)] string Item, [In, MarshalAs(UnmanagedType.BStr)] string Data);
	}

	/// <summary>
	/// Outgoing event interface for the status bar. Like the command bar's, it is IUnknown-based,
	/// hidden and restricted, and its GUID is the one the status bar provider's Init looks up.
	/// </summary>
	[ComImport, Guid("6D8E0C49-9E25-48F6-90F6-551CAFE153B1"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FRestricted)]
	public interface _DEcStatusBarEvents
	{
		[DispId(01)]
		void SBItemLButtonDblClk([MarshalAs(UnmanagedType.BStr), In] string Item);

		[DispId(02)]
		void SBItemLButtonDown([MarshalAs(UnmanagedType.BStr), In] string Item);

		[DispId(03)]
		void SBItemLButtonUp([MarshalAs(UnmanagedType.BStr), In] string Item);

		[DispId(04)]
		void SBItemRButtonDown([MarshalAs(UnmanagedType.BStr), In] string Item);

		[DispId(05)]
		void SBItemRButtonUp([MarshalAs(UnmanagedType.BStr), In] string Item);

		/// <summary>
		/// Unlike the other five events, this one carries a MecCspStbarBtnDefs_t value instead of
		/// an item string.
		/// </summary>
		[DispId(06)]
		void SBButtonClicked(MecCspStbarBtnDefs_t ButtonType);
	}

	/// <summary>
	/// Bridges the six _DEcStatusBarEvents events to one connection point, using the same shared
	/// helper list, lazy Init, cookie tracking and last-helper release as the command bar provider.
	/// </summary>
	internal sealed class _DEcStatusBarEvents_EventProvider : _DEcStatusBarEvents_Event, IDisposable
	{
		private IConnectionPointContainer m_ConnectionPointContainer;
		private ArrayList m_aEventSinkHelpers;
		private IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			IConnectionPoint connectionPoint = null;
			// Must equal the Guid attribute on _DEcStatusBarEvents, or FindConnectionPoint looks
			// up a different source interface.
			Guid eventsGuid = new Guid("6D8E0C49-9E25-48F6-90F6-551CAFE153B1");
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Each add advises its own _DEcStatusBarEvents_SinkHelper, so handlers are connected and
		/// disconnected one at a time.
		/// </summary>
		public event _DEcStatusBarEvents_SBItemLButtonDblClkEventHandler SBItemLButtonDblClk
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcStatusBarEvents_SinkHelper sinkHelper = new _DEcStatusBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_SBItemLButtonDblClkDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcStatusBarEvents_SinkHelper sinkHelper = (_DEcStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						// A null delegate field marks a helper added for another status bar event,
						// and the loop skips it.
						if (sinkHelper.m_SBItemLButtonDblClkDelegate != null && sinkHelper.m_SBItemLButtonDblClkDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// Same add/remove scheme as SBItemLButtonDblClk, keyed on the left-button-down delegate
		/// field.
		/// </summary>
		public event _DEcStatusBarEvents_SBItemLButtonDownEventHandler SBItemLButtonDown
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcStatusBarEvents_SinkHelper sinkHelper = new _DEcStatusBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_SBItemLButtonDownDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcStatusBarEvents_SinkHelper sinkHelper = (_DEcStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (sinkHelper.m_SBItemLButtonDownDelegate != null && sinkHelper.m_SBItemLButtonDownDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							// Example: three status bar handlers give count 3, so this removal
							// keeps the connection. Only removing the sole remaining helper, with
							// count 1, releases it.
							if (count <= 1)
							{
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
		/// Handlers for left-button-up share the provider's single connection point with the other
		/// five events.
		/// </summary>
		public event _DEcStatusBarEvents_SBItemLButtonUpEventHandler SBItemLButtonUp
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcStatusBarEvents_SinkHelper sinkHelper = new _DEcStatusBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_SBItemLButtonUpDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcStatusBarEvents_SinkHelper sinkHelper = (_DEcStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (sinkHelper.m_SBItemLButtonUpDelegate != null && sinkHelper.m_SBItemLButtonUpDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// Right-button-down handlers follow the same Advise and cookie flow; the stored cookie is
		/// what remove later passes to Unadvise.
		/// </summary>
		public event _DEcStatusBarEvents_SBItemRButtonDownEventHandler SBItemRButtonDown
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcStatusBarEvents_SinkHelper sinkHelper = new _DEcStatusBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_SBItemRButtonDownDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcStatusBarEvents_SinkHelper sinkHelper = (_DEcStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (sinkHelper.m_SBItemRButtonDownDelegate != null && sinkHelper.m_SBItemRButtonDownDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// If a handler is removed without ever being added, the loop finds no match and the
		/// connection is left as it was.
		/// </summary>
		public event _DEcStatusBarEvents_SBItemRButtonUpEventHandler SBItemRButtonUp
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcStatusBarEvents_SinkHelper sinkHelper = new _DEcStatusBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_SBItemRButtonUpDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcStatusBarEvents_SinkHelper sinkHelper = (_DEcStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (sinkHelper.m_SBItemRButtonUpDelegate != null && sinkHelper.m_SBItemRButtonUpDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// The only status bar event whose handler receives a button type instead of an item
		/// string.
		/// </summary>
		public event _DEcStatusBarEvents_SBButtonClickedEventHandler SBButtonClicked
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();
					_DEcStatusBarEvents_SinkHelper sinkHelper = new _DEcStatusBarEvents_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(sinkHelper, out cookie);
					sinkHelper.m_dwCookie = cookie;
					sinkHelper.m_SBButtonClickedDelegate = value;
					m_aEventSinkHelpers.Add(sinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						_DEcStatusBarEvents_SinkHelper sinkHelper = (_DEcStatusBarEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (sinkHelper.m_SBButtonClickedDelegate != null && sinkHelper.m_SBButtonClickedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count <= 1)
							{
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
		/// Stores the container without connecting; the first add to any of the six events triggers
		/// Init.
		/// </summary>
		public _DEcStatusBarEvents_EventProvider(object connectionPointContainer)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)connectionPointContainer;
		}

		/// <summary>
		/// Unadvises every sink still attached, releases the connection point and suppresses
		/// finalization.
		/// </summary>
		public void Dispose()
		{
			lock (this)
			{
				if (m_ConnectionPoint != null)
				{
					if (m_aEventSinkHelpers != null)
					{
						// Each remaining cookie is unadvised before the release below, because
						// Unadvise is called on the connection point being released.
						foreach (_DEcStatusBarEvents_SinkHelper sinkHelper in m_aEventSinkHelpers)
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
					}
					Marshal.ReleaseComObject(m_ConnectionPoint);
					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
				}
			}
			// Called after the lock is released, once teardown has finished.
			GC.SuppressFinalize(this);
		}
	}

}
