using System.Collections;

namespace DialPad
{
	/// <summary>
	/// State kept for the whole run.
	/// </summary>
	public class SharedState
	{
		// Dial character table, null until getDialText fills it
		public static Hashtable DialTable = null;
	}
}
