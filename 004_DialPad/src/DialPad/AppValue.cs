namespace DialPad
{
	/// <summary>
	/// Values this copy is built with.
	/// </summary>
	public struct AppValue
	{
		public const string LicenseKey = "DP48-LE72-K9Q3-5TWX";
	}
}
