/*
 * Starts the editor by setting Windows Forms rendering, turning on PWConfig's debug and trace
 * flags, and reading configuration text files from PWConfig.currentLocation. The system file is
 * read first, and its reader's bExceptionExit flag gates the rest: only when it is false are the
 * remaining files read and MainForm shown.
 */
using System;
using PWUIEditorApplication;
using System.Windows.Forms;
using System.Resources;
using DALVOTO.IO;
using DALVOTO;
namespace PWUIEditorApplication
{
	static class Program
	{
		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		[STAThread]
		static void Main()
		{
			// This has to run before any window is created.
			Application.SetCompatibleTextRenderingDefault(false);
			Application.EnableVisualStyles();
			
			// debug mode begin
			string mode = "";
			

			PWConfig.currentConfig = new PWConfig();
			mode = Environment.GetEnvironmentVariable("PWMODE");
			if (mode == "debug")
			{
				PWConfig.debug = true;
			}
			
			PWConfig.debug = true; // force debug mode
			
			PWConfig.trace = true; // turn on debug messages
			
			// debug mode end
			
			//preload configuration for System, GUI, Variables, and fonts
			PWV5SystemReader systemReader = new PWV5SystemReader();
			// Each path joins currentLocation and a file name with a backslash, so "C:\pw" gives
			// "C:\pw\pwsystem.txt".
			systemReader.LoadConfig(PWConfig.currentLocation + @"\" + "pwsystem.txt");
			// If the flag is true, Main returns and the process ends without opening a window.
			if (systemReader.bExceptionExit == false)
			{
				PWV5GUIReader guiReader = new PWV5GUIReader();
				guiReader.LoadConfig(PWConfig.currentLocation + @"\" + "pwGui.txt");
				PWV5VariableReader varReader = new PWV5VariableReader();
				varReader.LoadConfig(PWConfig.currentLocation + @"\" + "pwVariable.txt");
				PWV5LogicChartReader logicReader = new PWV5LogicChartReader();
				logicReader.LoadConfig(PWConfig.currentLocation + @"\" + "pwLogicNames.txt");
				PWV5ScreenDefaultsReader screenDefaultReader = new PWV5ScreenDefaultsReader();
				screenDefaultReader.LoadConfig(PWConfig.currentLocation + @"\" + "pwScreenDefaults.txt");
				PWSecurityLevelReader securityReader = new PWSecurityLevelReader();
				securityReader.LoadConfig(PWConfig.currentLocation + @"\" + "pwSecurityLevels.txt");
				
				// This blocks until the main form closes.
				Application.Run(new MainForm());
			}
		}
	}
}
