namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the NewTrendData event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_NewTrendDataEventHandler(object sender, _DMMI32Events_NewTrendDataEvent e);
}
