// Stand-in for System.ServiceProcess (the Windows Service Control Manager), which throws NotImplementedException under Mono.
// The service table is the emulated registry's HKLM\SYSTEM\CurrentControlSet\Services: each subkey with a Win32 service
// Type is a service (DisplayName, Start, ImagePath as Windows keeps them); its running state is the stand-in's own
// "Status" value there. A machine whose Services key holds no service gets the seed below on first use.
using System;
using System.Collections.Generic;
using Microsoft.Win32;

namespace System.ServiceProcess
{
    public enum ServiceControllerStatus
    {
        Stopped = 1,
        StartPending = 2,
        StopPending = 3,
        Running = 4,
        ContinuePending = 5,
        PausePending = 6,
        Paused = 7
    }

    /// <summary>One service of the table in the emulated registry.</summary>
    public class ServiceController : IDisposable
    {
        internal const string ServicesKey = @"SYSTEM\CurrentControlSet\Services";
        private const string StatusValue = "Status";
        private const int Win32ServiceTypes = 0x30; // own process | share process; drivers (1, 2) are not services

        // Seed: name, display name, start type (2 auto, 3 manual, 4 disabled), image path, description.
        private static readonly string[][] Seed =
        {
            new[] { "Spooler", "Print Spooler", "2", @"%SystemRoot%\System32\spoolsv.exe", "Loads files to memory for later printing" },
            new[] { "Themes", "Themes", "2", @"%SystemRoot%\System32\svchost.exe -k netsvcs", "Provides user experience theme management" },
            new[] { "W32Time", "Windows Time", "3", @"%SystemRoot%\system32\svchost.exe -k LocalService", "Maintains date and time synchronization" },
            new[] { "wuauserv", "Windows Update", "3", @"%systemroot%\system32\svchost.exe -k netsvcs", "Detects, downloads and installs updates" },
            new[] { "RemoteRegistry", "Remote Registry", "4", @"%SystemRoot%\system32\svchost.exe -k regsvc", "Enables remote users to modify registry settings" },
        };

        private readonly string serviceName;

        /// <summary>The service with this service name or display name.</summary>
        public ServiceController(string name) : this(name, ".") { }

        public ServiceController(string name, string machineName)
        {
            if (machineName != "." && !string.Equals(machineName, Environment.MachineName, StringComparison.OrdinalIgnoreCase))
                throw new InvalidOperationException("Cannot open Service Control Manager on computer '" + machineName + "'.");
            serviceName = Resolve(name);
            if (serviceName == null) throw new InvalidOperationException("Service " + name + " was not found on computer '.'.");
        }

        private ServiceController(string keyName, bool known) { serviceName = keyName; }

        public string ServiceName { get { return serviceName; } }

        public string DisplayName
        {
            get
            {
                using (var key = Open(false))
                {
                    var text = key.GetValue("DisplayName") as string;
                    return string.IsNullOrEmpty(text) ? serviceName : text;
                }
            }
        }

        /// <summary>The state kept for the service; a service never started is stopped.</summary>
        public ServiceControllerStatus Status
        {
            get
            {
                using (var key = Open(false))
                {
                    var value = key.GetValue(StatusValue);
                    return value == null ? ServiceControllerStatus.Stopped : (ServiceControllerStatus)Convert.ToInt32(value);
                }
            }
        }

        /// <summary>Starts the service; a disabled or running service refuses, as the SCM does.</summary>
        public void Start()
        {
            using (var key = Open(true))
            {
                if (Convert.ToInt32(key.GetValue("Start", 3)) == 4)
                    throw new InvalidOperationException("Cannot start service " + serviceName + " on computer '.'. The service cannot be started, either because it is disabled or because it has no enabled devices associated with it.");
                if (Status != ServiceControllerStatus.Stopped)
                    throw new InvalidOperationException("Cannot start service " + serviceName + " on computer '.'. An instance of the service is already running.");
                key.SetValue(StatusValue, (int)ServiceControllerStatus.Running, RegistryValueKind.DWord);
            }
        }

        /// <summary>Stops the service; a stopped service refuses.</summary>
        public void Stop()
        {
            using (var key = Open(true))
            {
                if (Status == ServiceControllerStatus.Stopped)
                    throw new InvalidOperationException("Cannot stop " + serviceName + " service on computer '.'. The service has not been started.");
                key.SetValue(StatusValue, (int)ServiceControllerStatus.Stopped, RegistryValueKind.DWord);
            }
        }

        public void Dispose() { }

        /// <summary>Every service of the table (seeding an empty table first).</summary>
        public static ServiceController[] GetServices()
        {
            var list = new List<ServiceController>();
            using (var root = Services())
                foreach (var name in root.GetSubKeyNames())
                    if (IsService(root, name)) list.Add(new ServiceController(name, true));
            return list.ToArray();
        }

        private RegistryKey Open(bool writable)
        {
            var key = Registry.LocalMachine.OpenSubKey(ServicesKey + "\\" + serviceName, writable);
            if (key == null) throw new InvalidOperationException("Service " + serviceName + " was not found on computer '.'.");
            return key;
        }

        private static string Resolve(string name)
        {
            using (var root = Services())
            {
                foreach (var keyName in root.GetSubKeyNames())
                    if (string.Equals(keyName, name, StringComparison.OrdinalIgnoreCase) && IsService(root, keyName)) return keyName;
                foreach (var keyName in root.GetSubKeyNames())
                {
                    if (!IsService(root, keyName)) continue;
                    using (var key = root.OpenSubKey(keyName))
                        if (string.Equals(key.GetValue("DisplayName") as string, name, StringComparison.OrdinalIgnoreCase)) return keyName;
                }
            }
            return null;
        }

        private static bool IsService(RegistryKey root, string name)
        {
            using (var key = root.OpenSubKey(name))
            {
                if (key == null) return false;
                try { return (Convert.ToInt32(key.GetValue("Type", 0)) & Win32ServiceTypes) != 0; }
                catch (FormatException) { return false; }
            }
        }

        /// <summary>The Services key, written with the seed when it holds no service.</summary>
        private static RegistryKey Services()
        {
            var root = Registry.LocalMachine.CreateSubKey(ServicesKey);
            foreach (var name in root.GetSubKeyNames())
                if (IsService(root, name)) return root;
            foreach (var s in Seed)
            {
                using (var key = root.CreateSubKey(s[0]))
                {
                    key.SetValue("DisplayName", s[1]);
                    key.SetValue("Start", int.Parse(s[2]), RegistryValueKind.DWord);
                    key.SetValue("ImagePath", s[3], RegistryValueKind.ExpandString);
                    key.SetValue("Description", s[4]);
                    key.SetValue("Type", s[3].Contains("svchost") ? 0x20 : 0x10, RegistryValueKind.DWord);
                    key.SetValue(StatusValue, (int)(s[2] == "2" ? ServiceControllerStatus.Running : ServiceControllerStatus.Stopped), RegistryValueKind.DWord);
                }
            }
            return root;
        }
    }
}
