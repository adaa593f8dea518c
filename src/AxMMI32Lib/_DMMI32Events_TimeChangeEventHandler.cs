namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the TimeChange event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_TimeChangeEventHandler(object sender, _DMMI32Events_TimeChangeEvent e);
}
