/*
 * Defines the argument objects for the line-type combo's selection events. Both carry lTypeIndex,
 * and the Changing one adds a cancel flag. All fields are public and writable.
 */
namespace AxObriMex
{
	/// <summary>
	/// _DEcLTypesCmbEvents_SelectedLTypeChangedEvent
	/// </summary>
	public class _DEcLTypesCmbEvents_SelectedLTypeChangedEvent
	{
		public int lTypeIndex;

		public _DEcLTypesCmbEvents_SelectedLTypeChangedEvent(int lTypeIndex)
		{
			this.lTypeIndex = lTypeIndex;
		}
	}

	/// <summary>
	/// _DEcLTypesCmbEvents_SelectedLTypeChangingEvent
	/// </summary>
	public class _DEcLTypesCmbEvents_SelectedLTypeChangingEvent
	{
		public int lTypeIndex;
		public short cancel;

		public _DEcLTypesCmbEvents_SelectedLTypeChangingEvent(int lTypeIndex, short cancel)
		{
			this.lTypeIndex = lTypeIndex;
			this.cancel = cancel;
		}
	}
}
