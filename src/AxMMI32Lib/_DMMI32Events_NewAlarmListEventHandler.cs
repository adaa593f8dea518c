namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the NewAlarmList event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_NewAlarmListEventHandler(object sender, _DMMI32Events_NewAlarmListEvent e);
}
