/*
 * Forwards each call of the _DEcLTypesCmbEvents interface to the matching public delegate field,
 * and does nothing while that field is null, so callers handle events by assigning delegates to an
 * instance.
 */
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.Expando;

namespace ObriMex
{
	[TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
	public sealed class _DEcLTypesCmbEvents_SinkHelper : _DEcLTypesCmbEvents
	{
		public _DEcLTypesCmbEvents_SelectedLTypeChangedEventHandler m_SelectedLTypeChangedDelegate;

		public _DEcLTypesCmbEvents_SelectedLTypeChangingEventHandler m_SelectedLTypeChangingDelegate;

		public _DEcLTypesCmbEvents_LTypesComboListClosedEventHandler m_LTypesComboListClosedDelegate;

		/// <summary>
		/// Set to zero by the constructor; nothing in this class reads it.
		/// </summary>
		public int m_dwCookie;

		public void SelectedLTypeChanged(int a)
		{
			if (m_SelectedLTypeChangedDelegate != null)
			{
				m_SelectedLTypeChangedDelegate(a);
			}
		}

		/// <summary>
		/// Because b is passed by ref, whatever the delegate writes to it reaches the caller; with
		/// no delegate it stays unchanged.
		/// </summary>
		public void SelectedLTypeChanging(int a, ref short b)
		{
			if (m_SelectedLTypeChangingDelegate != null)
			{
				m_SelectedLTypeChangingDelegate(a, ref b);
			}
		}

		public void LTypesComboListClosed()
		{
			if (m_LTypesComboListClosedDelegate != null)
			{
				m_LTypesComboListClosedDelegate();
			}
		}

		internal _DEcLTypesCmbEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_SelectedLTypeChangedDelegate = null;
			m_SelectedLTypeChangingDelegate = null;
			m_LTypesComboListClosedDelegate = null;
		}
	}
}
