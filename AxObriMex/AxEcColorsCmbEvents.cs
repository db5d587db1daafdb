/*
 * Defines the argument objects for the color combo's selection events. Both carry colorIndex, and
 * the Changing one also carries a cancel flag. All fields are public, so handlers can write them.
 */
namespace AxObriMex
{
	/// <summary>
	/// _DEcColorsCmbEvents_SelectedColorChangedEvent
	/// </summary>
	public class _DEcColorsCmbEvents_SelectedColorChangedEvent
	{
		public int colorIndex;

		public _DEcColorsCmbEvents_SelectedColorChangedEvent(int colorIndex)
		{
			this.colorIndex = colorIndex;
		}
	}

	/// <summary>
	/// _DEcColorsCmbEvents_SelectedColorChangingEvent
	/// </summary>
	public class _DEcColorsCmbEvents_SelectedColorChangingEvent
	{
		public int colorIndex;
		public short cancel;

		public _DEcColorsCmbEvents_SelectedColorChangingEvent(int colorIndex, short cancel)
		{
			this.colorIndex = colorIndex;
			this.cancel = cancel;
		}
	}
}
