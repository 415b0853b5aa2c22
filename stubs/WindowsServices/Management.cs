// Stand-in for System.Management (WMI), which throws NotImplementedException under Mono: the one class the program
// reads, Win32_Processor, with its ProcessorId taken from this machine's identifier (/etc/machine-id).
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;

namespace System.Management
{
    public class ManagementException : SystemException
    {
        public ManagementException(string message) : base(message) { }
    }

    /// <summary>A WMI class by its name; its instances are read from this machine.</summary>
    public class ManagementClass : ManagementObject
    {
        private readonly string className;

        public ManagementClass(string path) { className = path; }

        public ManagementObjectCollection GetInstances()
        {
            if (string.Equals(className, "Win32_Processor", StringComparison.OrdinalIgnoreCase))
            {
                var cpu = new ManagementObject();
                // Only ProcessorId is filled, and it comes from the machine identifier file rather
                // than the processor, unlike WMI, whose Win32_Processor instances carry many
                // properties and take ProcessorId from the CPU's own identification data.
                cpu.Add("ProcessorId", ProcessorId());
                return new ManagementObjectCollection(new[] { cpu });
            }
            throw new ManagementException("Invalid class ");
        }

        /// <summary>Sixteen hex digits of the machine identifier (as WMI gives the CPUID-based id).</summary>
        private static string ProcessorId()
        {
            foreach (var file in new[] { "/etc/machine-id", "/var/lib/dbus/machine-id" })
                if (File.Exists(file))
                {
                    var id = File.ReadAllText(file).Trim();
                    if (id.Length >= 16) return id.Substring(0, 16).ToUpperInvariant();
                }
            throw new ManagementException("Not found ");
        }
    }

    public class ManagementBaseObject
    {
        private readonly PropertyDataCollection properties = new PropertyDataCollection();
        public PropertyDataCollection Properties { get { return properties; } }
        internal void Add(string name, object value) { properties.Add(new PropertyData(name, value)); }
    }

    public class ManagementObject : ManagementBaseObject { }

    public class ManagementObjectCollection : IEnumerable
    {
        private readonly ManagementBaseObject[] items;
        internal ManagementObjectCollection(ManagementBaseObject[] items) { this.items = items; }
        public int Count { get { return items.Length; } }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class PropertyData
    {
        internal PropertyData(string name, object value) { Name = name; Value = value; }
        public string Name { get; private set; }
        public object Value { get; set; }
    }

    public class PropertyDataCollection : IEnumerable
    {
        private readonly List<PropertyData> list = new List<PropertyData>();
        internal void Add(PropertyData data) { list.Add(data); }

        public PropertyData this[string propertyName]
        {
            get
            {
                foreach (var p in list) if (string.Equals(p.Name, propertyName, StringComparison.OrdinalIgnoreCase)) return p;
                throw new ManagementException("Not found ");
            }
        }

        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }
}
