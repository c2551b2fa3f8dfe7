/*
 * Starts an external executable when a hidden, minimized form loads, then exits the message loop
 * so the launcher ends at once.
 */
namespace TrayLauncher {
public partial class LauncherForm  : System.Windows.Forms.Form
{
	public static void RunApplication()
	{
		// Blocks until the Load handler calls Application.Exit.
		System.Windows.Forms.Application.Run(new TrayLauncher.LauncherForm());
	}

	public LauncherForm()
	{
		this.Load += new System.EventHandler(this.LauncherForm_Load);
		this.InitializeComponent();
	}

	System.ComponentModel.IContainer components;

	protected override void Dispose(bool disposing)
	{
		if (disposing && this.components != null)
		{
			this.components.Dispose();
		}
		base.Dispose(disposing);
	}

	void InitializeComponent()
	{
		this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
		this.ClientSize = new System.Drawing.Size(128, 70);
		this.MaximizeBox = false;
		this.MinimizeBox = false;
		this.Name = "Form1";
		this.ShowInTaskbar = false;
		this.Text = "Form1";
		this.WindowState = System.Windows.Forms.FormWindowState.Minimized;
	}

	void LauncherForm_Load(object sender, System.EventArgs e)
	{
		// With Wait false, Shell returns without waiting for the launched program.
		Microsoft.VisualBasic.Interaction.Shell("C:\\Program Files\\MyTrayFolder2\\Tray Folder.exe", Microsoft.VisualBasic.AppWinStyle.NormalFocus, false, -1);
		// Makes Application.Run in RunApplication return.
		System.Windows.Forms.Application.Exit();
	}

} 
}
