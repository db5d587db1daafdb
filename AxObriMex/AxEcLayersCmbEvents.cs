/*
 * Defines the argument objects for a layers combo's events. One covers completed property changes,
 * one a pending selection change, and one a pending property change. Each is a plain holder whose
 * constructor copies every parameter into the public field of the same name. The constructors do
 * no checking, so null strings and any numbers pass through as given.
 */
using System.Windows.Forms;

namespace AxObriMex
{
	#region Event argument classes
	/// <summary>
	/// Provides data for _DEcLayersCmbEvents.LayerPropertiesChanged notifications.
	/// </summary>
	public class _DEcLayersCmbEvents_LayerPropertiesChangedEvent
	{
		public string layerID;
		public string layerName;
		public int layerColorIdx;
		public int layerLType;
		public short layerVisible;
		public short layerEnabled;

		public _DEcLayersCmbEvents_LayerPropertiesChangedEvent(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled)
		{
			this.layerID = layerID;
			this.layerName = layerName;
			this.layerColorIdx = layerColorIdx;
			this.layerLType = layerLType;
			this.layerVisible = layerVisible;
			this.layerEnabled = layerEnabled;
		}
	}

	/// <summary>
	/// Provides data for _DEcLayersCmbEvents.SelectedLayerChanging notifications.
	/// </summary>
	public class _DEcLayersCmbEvents_SelectedLayerChangingEvent
	{
		/// <summary>
		/// The layer is identified by the string layerID, not by an int index as in the color and
		/// line-type events.
		/// </summary>
		public string layerID;
		public short cancel;

		public _DEcLayersCmbEvents_SelectedLayerChangingEvent(string layerID, short cancel)
		{
			this.layerID = layerID;
			this.cancel = cancel;
		}
	}

	/// <summary>
	/// Provides data for _DEcLayersCmbEvents.LayerPropertiesChanging notifications.
	/// </summary>
	public class _DEcLayersCmbEvents_LayerPropertiesChangingEvent
	{
		public string layerID;
		public string layerName;
		public int layerColorIdx;
		public int layerLType;
		public short layerVisible;
		public short layerEnabled;
		/// <summary>
		/// This class adds cancel after the same six fields as the Changed class, and its
		/// constructor takes cancel as the last parameter.
		/// </summary>
		public short cancel;

		public _DEcLayersCmbEvents_LayerPropertiesChangingEvent(string layerID, string layerName, int layerColorIdx, int layerLType, short layerVisible, short layerEnabled, short cancel)
		{
			this.layerID = layerID;
			this.layerName = layerName;
			this.layerColorIdx = layerColorIdx;
			this.layerLType = layerLType;
			this.layerVisible = layerVisible;
			this.layerEnabled = layerEnabled;
			this.cancel = cancel;
		}
	}
	#endregion
}
