namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the SMasterConnect event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_SMasterConnectEventHandler(object sender, _DMMI32Events_SMasterConnectEvent e);
}
