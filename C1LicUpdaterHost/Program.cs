// Stand-in for the Visual Studio host of the C1LicUpdater add-in: it connects the add-in to a DTE2 whose solution holds
// the project folders named on the command line (each folder a project, its files the project's items; a folder that
// holds only folders is a solution folder, its folders the projects nested in it), then asks for and runs the command
// "C1LicUpdater.Connect.C1LicUpdater" as Visual Studio's menu would.
// Usage: C1LicUpdaterHost.exe PROJECT_FOLDER...
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using EnvDTE;
using EnvDTE80;
using Extensibility;

static class Program
{
	const string Command = "C1LicUpdater.Connect.C1LicUpdater";

	[STAThread]
	static int Main(string[] args)
	{
		var projects = new Host<Projects>();
		foreach (string dir in args.Select(Path.GetFullPath))
		{
			if (Directory.GetFiles(dir).Length > 0 || Directory.GetDirectories(dir).Length == 0)
			{
				projects.Items.Add(NewProject(dir));
				continue;
			}
			var folder = new Host<Project>();
			var folderItems = new Host<ProjectItems>();
			folder.Props["ProjectItems"] = folderItems.Object;
			foreach (string sub in Directory.GetDirectories(dir))
				folderItems.Items.Add(NewItem(sub, NewProject(sub), null));
			projects.Items.Add(folder.Object);
		}
		var solution = new Host<Solution>();
		solution.Props["Projects"] = projects.Object;
		var dte = new Host<DTE2>();
		dte.Props["Solution"] = solution.Object;

		var addIn = new C1LicUpdater.Connect();
		Array custom = new object[0];
		addIn.OnConnection(dte.Object, ext_ConnectMode.ext_cm_AfterStartup, new Host<AddIn>().Object, ref custom);
		vsCommandStatus status = vsCommandStatus.vsCommandStatusUnsupported;
		object text = null, varIn = null, varOut = null;
		bool handled = false;
		addIn.QueryStatus(Command, vsCommandStatusTextWanted.vsCommandStatusTextWantedNone, ref status, ref text);
		if ((status & vsCommandStatus.vsCommandStatusEnabled) != 0)
			addIn.Exec(Command, vsCommandExecOption.vsCommandExecOptionDoDefault, ref varIn, ref varOut, ref handled);
		Console.WriteLine("{0}: status {1}, handled {2}", Command, status, handled);
		return handled ? 0 : 1;
	}

	static Project NewProject(string dir)
	{
		var project = new Host<Project>();
		var items = new Host<ProjectItems>();
		project.Props["FullName"] = Path.Combine(dir, Path.GetFileName(dir) + ".csproj");
		project.Props["ProjectItems"] = items.Object;
		foreach (string file in Directory.GetFiles(dir))
			items.Items.Add(NewItem(file, null, project.Object));
		return project.Object;
	}

	// An item without children: a file of containingProject, or a solution folder's entry for subProject.
	static ProjectItem NewItem(string path, Project subProject, Project containingProject)
	{
		var item = new Host<ProjectItem>();
		item.Props["Name"] = Path.GetFileName(path);
		item.Props["ProjectItems"] = null;
		item.Props["SubProject"] = subProject;
		item.Props["ContainingProject"] = containingProject;
		return item.Object;
	}
}

// An EnvDTE object of interface T: a property read gives the value in Props, Count and enumeration use Items; any other
// member throws NotImplementedException.
class Host<T> : RealProxy
{
	public readonly Dictionary<string, object> Props = new Dictionary<string, object>();
	public readonly List<object> Items = new List<object>();

	public Host() : base(typeof(T)) { }

	public T Object { get { return (T)GetTransparentProxy(); } }

	public override IMessage Invoke(IMessage msg)
	{
		var call = (IMethodCallMessage)msg;
		string name = call.MethodName.StartsWith("get_") ? call.MethodName.Substring(4) : call.MethodName;
		object value;
		if (name == "GetEnumerator") value = Items.GetEnumerator();
		else if (name == "Count") value = Items.Count;
		else if (!Props.TryGetValue(name, out value)) return new ReturnMessage(new NotImplementedException(call.MethodName), call);
		return new ReturnMessage(value, null, 0, call.LogicalCallContext, call);
	}
}
