namespace TrayLauncher {
static class Program
{
	[System.STAThread]
	static void Main()
	{
		try
		{
			TrayLauncher.LauncherForm.RunApplication();
		}
		catch (System.ObjectDisposedException)
		{
			// Mono: Application.Exit() in the Load of the minimized form makes Run throw once the
			// main program has been started; the launcher's work is done.
		}
	}
}
}
