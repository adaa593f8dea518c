namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the NewTrendHistory event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_NewTrendHistoryEventHandler(object sender, _DMMI32Events_NewTrendHistoryEvent e);
}
