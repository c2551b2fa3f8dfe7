// Stand-in for the main program, Tray Folder.exe, which is not in this repository. It only makes
// what the View Settings window expects the main program to have made, says so, and ends.
using System;
using System.IO;
using Microsoft.Win32;

static class Program
{
	static void Main()
	{
		string user = Environment.UserName;
		Registry.CurrentUser.CreateSubKey(@"Software\Titlebar\Tray Folder\Settings").Close();
		Directory.CreateDirectory(@"C:\Documents and Settings\" + user + @"\" + user + "'s Tray Folder");
		Console.WriteLine("Tray Folder stand-in started: Settings key and tray folder are there.");
	}
}
