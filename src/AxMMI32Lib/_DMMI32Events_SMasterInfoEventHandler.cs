namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the SMasterInfo event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_SMasterInfoEventHandler(object sender, _DMMI32Events_SMasterInfoEvent e);
}
