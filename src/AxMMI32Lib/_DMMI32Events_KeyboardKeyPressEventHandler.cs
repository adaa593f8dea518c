namespace AxMMI32Lib
{
	/// <summary>
	/// Represents the method that will handle the KeyboardKeyPress event of a AxMMI32Lib.AxMMI32.
	/// </summary>
	public delegate void _DMMI32Events_KeyboardKeyPressEventHandler(object sender, _DMMI32Events_KeyboardKeyPressEvent e);
}
