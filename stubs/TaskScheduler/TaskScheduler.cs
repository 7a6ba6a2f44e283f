// Stand-in for the Windows Task Scheduler 2.0 COM interop (namespace TaskScheduler), which is a host
// service not to be had here. It keeps the tasks that the code registers as XML files under
// <LocalApplicationData>/TaskScheduler/<folder>/<name>.xml, so the code can read them back; nothing
// runs them. Only the members that the callers use.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace TaskScheduler
{
    public enum _TASK_INSTANCES_POLICY { TASK_INSTANCES_PARALLEL = 0, TASK_INSTANCES_QUEUE = 1, TASK_INSTANCES_IGNORE_NEW = 2, TASK_INSTANCES_STOP_EXISTING = 3 }
    public enum _TASK_LOGON_TYPE { TASK_LOGON_NONE = 0, TASK_LOGON_PASSWORD = 1, TASK_LOGON_S4U = 2, TASK_LOGON_INTERACTIVE_TOKEN = 3, TASK_LOGON_GROUP = 4 }
    public enum _TASK_TRIGGER_TYPE2 { TASK_TRIGGER_DAILY = 2 }
    public enum _TASK_ACTION_TYPE { TASK_ACTION_EXEC = 0 }
    public enum _TASK_CREATION_TYPE { TASK_CREATE = 2, TASK_UPDATE = 4, TASK_CREATE_OR_UPDATE = 6 }

    public interface ITaskService
    {
        void Connect();
        ITaskDefinition NewTask(int flags);
        ITaskFolder GetFolder(string path);
    }

    public interface ITaskSettings { _TASK_INSTANCES_POLICY MultipleInstances { get; set; } bool Hidden { get; set; } }
    public interface IRegistrationInfo { string Description { get; set; } }
    public interface IPrincipal { _TASK_LOGON_TYPE LogonType { get; set; } }
    public interface ITrigger { string StartBoundary { get; set; } }
    public interface IDailyTrigger : ITrigger { short DaysInterval { get; set; } }
    public interface IAction { }
    public interface IExecAction : IAction { string Path { get; set; } string Arguments { get; set; } string WorkingDirectory { get; set; } }
    public interface ITriggerCollection : IEnumerable<ITrigger> { ITrigger Create(_TASK_TRIGGER_TYPE2 type); }
    public interface IActionCollection : IEnumerable<IAction> { IAction Create(_TASK_ACTION_TYPE type); }

    public interface ITaskDefinition
    {
        ITaskSettings Settings { get; }
        IRegistrationInfo RegistrationInfo { get; }
        IPrincipal Principal { get; }
        ITriggerCollection Triggers { get; }
        IActionCollection Actions { get; }
    }

    public interface IRegisteredTask { string Name { get; } string Path { get; } ITaskDefinition Definition { get; } }

    public interface ITaskFolder
    {
        IRegisteredTask RegisterTaskDefinition(string path, ITaskDefinition definition, int flags, object userId, object password, _TASK_LOGON_TYPE logonType, object sddl = null);
        IRegisteredTask GetTask(string path);
    }

    /// <summary>The scheduler service: folders are directories of the task store.</summary>
    public class TaskSchedulerClass : ITaskService
    {
        bool connected;

        public static string StoreRoot
        {
            get { return System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TaskScheduler"); }
        }

        /// <summary>
        /// Connect only sets a flag here and takes no server, user or password. The real Connect
        /// opens a connection to the Task Scheduler service.
        /// </summary>
        public void Connect() { connected = true; }

        public ITaskDefinition NewTask(int flags) { return new TaskDefinition(); }

        /// <summary>
        /// Any folder path is accepted, even one never created, and its directory appears on the
        /// first registration. The real GetFolder fails with a file-not-found error for a folder
        /// that does not exist.
        /// </summary>
        public ITaskFolder GetFolder(string path)
        {
            if (!connected) throw new InvalidOperationException("The Task Scheduler service is not connected.");
            return new TaskFolder(path);
        }
    }

    /// <summary>The coclass name that <c>New TaskScheduler.TaskScheduler</c> creates.</summary>
    public class TaskScheduler : TaskSchedulerClass { }

    class TaskSettings : ITaskSettings { public _TASK_INSTANCES_POLICY MultipleInstances { get; set; } public bool Hidden { get; set; } }
    class RegistrationInfo : IRegistrationInfo { public string Description { get; set; } }
    class Principal : IPrincipal { public _TASK_LOGON_TYPE LogonType { get; set; } }
    class DailyTrigger : IDailyTrigger { public string StartBoundary { get; set; } public short DaysInterval { get; set; } }
    class ExecAction : IExecAction { public string Path { get; set; } public string Arguments { get; set; } public string WorkingDirectory { get; set; } }

    class TriggerCollection : List<ITrigger>, ITriggerCollection
    {
        /// <summary>
        /// The requested type is ignored and a daily trigger is always made, unlike the real
        /// collection, which creates a trigger of the type asked for.
        /// </summary>
        public ITrigger Create(_TASK_TRIGGER_TYPE2 type) { var t = new DailyTrigger { DaysInterval = 1 }; Add(t); return t; }
    }

    class ActionCollection : List<IAction>, IActionCollection
    {
        public IAction Create(_TASK_ACTION_TYPE type) { var a = new ExecAction(); Add(a); return a; }
    }

    class TaskDefinition : ITaskDefinition
    {
        public ITaskSettings Settings { get; } = new TaskSettings();
        public IRegistrationInfo RegistrationInfo { get; } = new RegistrationInfo();
        public IPrincipal Principal { get; } = new Principal();
        public ITriggerCollection Triggers { get; } = new TriggerCollection();
        public IActionCollection Actions { get; } = new ActionCollection();

        public XElement ToXml()
        {
            return new XElement("Task",
                new XElement("Description", RegistrationInfo.Description),
                new XElement("LogonType", Principal.LogonType),
                new XElement("MultipleInstances", Settings.MultipleInstances),
                new XElement("Hidden", Settings.Hidden),
                new XElement("Triggers", Triggers.OfType<IDailyTrigger>().Select(t =>
                    new XElement("DailyTrigger", new XElement("StartBoundary", t.StartBoundary), new XElement("DaysInterval", t.DaysInterval)))),
                new XElement("Actions", Actions.OfType<IExecAction>().Select(a =>
                    new XElement("Exec", new XElement("Path", a.Path), new XElement("Arguments", a.Arguments), new XElement("WorkingDirectory", a.WorkingDirectory)))));
        }

        public static TaskDefinition FromXml(XElement x)
        {
            var d = new TaskDefinition();
            d.RegistrationInfo.Description = (string)x.Element("Description");
            d.Principal.LogonType = (_TASK_LOGON_TYPE)Enum.Parse(typeof(_TASK_LOGON_TYPE), (string)x.Element("LogonType"));
            d.Settings.MultipleInstances = (_TASK_INSTANCES_POLICY)Enum.Parse(typeof(_TASK_INSTANCES_POLICY), (string)x.Element("MultipleInstances"));
            d.Settings.Hidden = (bool)x.Element("Hidden");
            foreach (var t in x.Element("Triggers").Elements("DailyTrigger"))
            {
                var trigger = (IDailyTrigger)d.Triggers.Create(_TASK_TRIGGER_TYPE2.TASK_TRIGGER_DAILY);
                trigger.StartBoundary = (string)t.Element("StartBoundary");
                trigger.DaysInterval = (short)(int)t.Element("DaysInterval");
            }
            foreach (var a in x.Element("Actions").Elements("Exec"))
            {
                var action = (IExecAction)d.Actions.Create(_TASK_ACTION_TYPE.TASK_ACTION_EXEC);
                action.Path = (string)a.Element("Path");
                action.Arguments = (string)a.Element("Arguments");
                action.WorkingDirectory = (string)a.Element("WorkingDirectory");
            }
            return d;
        }
    }

    class RegisteredTask : IRegisteredTask
    {
        public string Name { get; set; }
        public string Path { get; set; }
        public ITaskDefinition Definition { get; set; }
    }

    class TaskFolder : ITaskFolder
    {
        readonly string folder;

        public TaskFolder(string path) { folder = (path ?? "\\").Trim('\\', '/'); }

        string FileOf(string name)
        {
            string dir = System.IO.Path.Combine(TaskSchedulerClass.StoreRoot, folder.Replace('\\', System.IO.Path.DirectorySeparatorChar));
            return System.IO.Path.Combine(dir, name + ".xml");
        }

        /// <summary>
        /// The user, password, logon type and security descriptor arguments are ignored and the
        /// definition is stored as is. The real call uses them to set which account the task runs
        /// under and its access rights.
        /// </summary>
        public IRegisteredTask RegisterTaskDefinition(string path, ITaskDefinition definition, int flags, object userId, object password, _TASK_LOGON_TYPE logonType, object sddl = null)
        {
            string file = FileOf(path);
            bool exists = File.Exists(file);
            if (exists && (flags & (int)_TASK_CREATION_TYPE.TASK_UPDATE) == 0)
                throw new IOException("The task " + path + " already exists.");
            if (!exists && (flags & (int)_TASK_CREATION_TYPE.TASK_CREATE) == 0)
                throw new FileNotFoundException("The task " + path + " does not exist.", path);
            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(file));
            ((TaskDefinition)definition).ToXml().Save(file);
            return GetTask(path);
        }

        public IRegisteredTask GetTask(string path)
        {
            string file = FileOf(path);
            if (!File.Exists(file)) throw new FileNotFoundException("The task " + path + " does not exist.", path);
            return new RegisteredTask { Name = path, Path = "\\" + (folder == "" ? "" : folder + "\\") + path, Definition = TaskDefinition.FromXml(XElement.Load(file)) };
        }
    }
}
