namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the NewListData event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_NewListDataEventHandler(object sender, _DMMI32Events_NewListDataEvent e);
}
