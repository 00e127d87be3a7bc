/*
 * Adds a Visual Studio command that rewrites the license list files of every project in the open
 * solution. When the command runs, Exec passes each project's items to findLicx, which walks
 * through folders and nested projects. Each item named licenses.licx goes to UpdateLicx.
 * UpdateLicx locates the file on disk, strips version details from its entries, drops duplicates,
 * and saves only when it stripped something.
 */
namespace C1LicUpdater
{
	using System;
	using Extensibility;
	using EnvDTE;
	using EnvDTE80;
	using System.IO;
	using System.Collections;


	public class Connect : IDTExtensibility2, IDTCommandTarget
	{
		/// <summary>
		/// Set by OnConnection; Exec reaches the solution through it.
		/// </summary>
		private DTE2 _applicationObject;
		private AddIn _addInInstance;

		public Connect()
		{
		}

		public void OnConnection(object application, ext_ConnectMode connectMode, object addInInst, ref Array custom)
		{
			_applicationObject = (DTE2)application;
			_addInInstance = (AddIn)addInInst;
		}

		public void OnDisconnection(ext_DisconnectMode disconnectMode, ref Array custom)
		{
		}

		public void OnAddInsUpdate(ref Array custom)
		{
		}

		public void OnStartupComplete(ref Array custom)
		{
		}

		public void OnBeginShutdown(ref Array custom)
		{
		}

		public void QueryStatus(string commandName, vsCommandStatusTextWanted neededText, ref vsCommandStatus status, ref object commandText)
		{
			if (neededText == vsCommandStatusTextWanted.vsCommandStatusTextWantedNone)
			{
				if (commandName == "C1LicUpdater.Connect.C1LicUpdater")
				{
					// Marks the command available and enabled; other commands leave status
					// untouched.
					status = (vsCommandStatus) vsCommandStatus.vsCommandStatusSupported|vsCommandStatus.vsCommandStatusEnabled;
					return;
				}
			}
		}

		public void Exec(string commandName, vsCommandExecOption executeOption, ref object varIn, ref object varOut, ref bool handled)
		{
			handled = false;
			if(executeOption == vsCommandExecOption.vsCommandExecOptionDoDefault)
			{
				if(commandName == "C1LicUpdater.Connect.C1LicUpdater")
				{
					Solution soln = _applicationObject.Solution;
					Projects projs = soln.Projects;
					if (projs.Count > 0)
					{
						foreach (Project proj in projs)
						{
							ProjectItems projItems = proj.ProjectItems;
							findLicx(projItems);
						}
					}                    
					// Shown after the walk whether or not any file was found or changed.
					System.Windows.Forms.MessageBox.Show("License files updated.","VelteNor", System.Windows.Forms.MessageBoxButtons.OK);
					handled = true;
					return;
				}
			}
		}

		private void findLicx(ProjectItems projItems)
		{
			foreach(ProjectItem projItem in projItems)
			{
				// Items holding a nested project expose their contents through SubProject, so the
				// recursion goes there instead.
				if (projItem.SubProject != null)
				{
					findLicx(projItem.SubProject.ProjectItems);
					continue;
				}
				ProjectItems subItems = projItem.ProjectItems;
				if ((subItems != null) && (subItems.Count > 0))
				{
					findLicx(subItems);
				}
				else 
				{
					// Only leaf items are checked, and the name test ignores case.
					if (projItem.Name.ToLower() == "licenses.licx")
					{
						UpdateLicx(projItem);
					}
				}
			}
		}

		/// <summary>
		/// Checks the directory itself before its subdirectories, depth first, and returns the
		/// first match; an empty string means nothing was found.
		/// </summary>
		private string GetLicxPath(string dirName)
		{
			string licxPath = dirName + "\\licenses.licx";
			if( File.Exists(licxPath))
			{
				return licxPath;
			}
			string[] dirs = Directory.GetDirectories(dirName);
			for(int i=0; i < dirs.Length; i++)
			{
				string tmpPath = GetLicxPath(dirs[i]);
				if(tmpPath.Length > 0)
				{
					return tmpPath;
				}
			}
			return "";
		}

		private void UpdateLicx(ProjectItem licxItem)
		{
			// Searches from the project file's folder, not from the item, so the first
			// licenses.licx found there is the one edited.
			string projDir = Path.GetDirectoryName(licxItem.ContainingProject.FullName);
			string licxPath = GetLicxPath(projDir);
			string pres = string.Empty;

			using( StreamReader sr = File.OpenText(licxPath) )
			{
				pres = sr.ReadToEnd();
			}
			bool modified = false;
			ArrayList uniqueLines = new ArrayList();
			foreach (string line in pres.Split('\n'))
			{
				string uline = line.Trim();
				string[] tstr = uline.Split(',');
				// Split fields keep their leading space, so " Version" matches; "A.B, Asm,
				// Version=1.0, Culture=neutral" becomes "A.B, Asm".
				if ((tstr.Length > 2) && tstr[2].StartsWith(" Version"))
				{
					uline = string.Format("{0},{1}", tstr[0], tstr[1]);
					modified = true;
				}
				if ((uline.Length > 0) && !uniqueLines.Contains(uline))
				{
					uniqueLines.Add(uline);
				}
			}
			// With no version stripped, the file stays as it was, even if it held duplicates.
			if (modified)
			{
				using( StreamWriter sw = new StreamWriter(licxPath))
				{
					foreach(string line in uniqueLines)
					{
						sw.WriteLine(line);
					}
				}
			}
		}
	}
}
