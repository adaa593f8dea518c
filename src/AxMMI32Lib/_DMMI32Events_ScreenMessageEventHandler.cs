namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the ScreenMessage event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_ScreenMessageEventHandler(object sender, _DMMI32Events_ScreenMessageEvent e);
}
