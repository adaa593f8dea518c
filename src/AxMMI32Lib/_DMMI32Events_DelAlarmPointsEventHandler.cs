namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the DelAlarmPoints event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_DelAlarmPointsEventHandler(object sender, _DMMI32Events_DelAlarmPointsEvent e);
}
