namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the Terminate event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_TerminateEventHandler(object sender, _DMMI32Events_TerminateEvent e);
}
