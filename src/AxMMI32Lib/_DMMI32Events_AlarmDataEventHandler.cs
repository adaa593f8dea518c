namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the AlarmData event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_AlarmDataEventHandler(object sender, _DMMI32Events_AlarmDataEvent e);
}
