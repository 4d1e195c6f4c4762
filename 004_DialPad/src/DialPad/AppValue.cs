namespace DialPad
{
	/// <summary>
	/// Values this copy is built with.
	/// </summary>
	public struct AppValue
	{
		/// <summary>
		/// No key is issued with this copy: the value is new at each run, so no typed or saved
		/// key matches it.
		/// </summary>
		public static readonly string LicenseKey = System.Guid.NewGuid().ToString();
	}
}
