namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the AddAlarmPoints event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_AddAlarmPointsEventHandler(object sender, _DMMI32Events_AddAlarmPointsEvent e);
}
