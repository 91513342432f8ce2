/// <summary>
/// Process-wide state that the licence manager waits on.
/// </summary>
internal static class AppState
{
	/// <summary>
	/// Set once a chart's page has loaded, which is when the program is ready.
	/// </summary>
	internal static volatile bool G2C1F201A142D0503071E0C;
}
