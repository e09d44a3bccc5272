// Stand-in for System.Management (WMI), which Mono leaves unimplemented. It answers the disk queries
// clsUSBSerial makes, Win32_LogicalDisk -> Win32_DiskPartition -> Win32_DiskDrive, from this machine:
// a logical disk's DeviceID is a mount point in proc/mounts, its partition is the mounted device, and
// that device's disk and identity come from the links in dev/disk/by-id (usb-Vendor_Product_SERIAL-0:0
// for the disk, the same name with -part1 for its first partition). A USB disk's PnPDeviceID reads
// USBSTOR\DISK&VEN_Vendor&PROD_Product\SERIAL&0; other buses give their own name in place of USBSTOR.
// Both files are read under the folder named by SECURITY_SYSROOT ("/" when unset), so a made tree can
// stand for a USB stick.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Text.RegularExpressions;

namespace System.Management
{
    public class ManagementObjectCollection : ReadOnlyCollection<ManagementObject>
    {
        internal ManagementObjectCollection(IList<ManagementObject> list) : base(list) { }
    }

    public class ManagementObject
    {
        private readonly string className;
        private readonly Dictionary<string, object> properties = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        /// <summary>A path of the form Class.Key='value', such as Win32_LogicalDisk.DeviceID='/media/usb'.</summary>
        public ManagementObject(string path)
        {
            var m = Regex.Match(path, @"^(\w+)(?:\.(\w+)\s*=\s*['""](.*)['""])?$");
            if (!m.Success) throw new ArgumentException("Invalid object path: " + path);
            className = m.Groups[1].Value;
            if (m.Groups[2].Success) properties[m.Groups[2].Value] = m.Groups[3].Value;
        }

        internal ManagementObject(string className, string deviceId, string pnpDeviceId = null)
        {
            this.className = className;
            properties["DeviceID"] = deviceId;
            if (pnpDeviceId != null) properties["PnPDeviceID"] = pnpDeviceId;
        }

        public object this[string propertyName] => properties.TryGetValue(propertyName, out var v) ? v : null;

        public ManagementObjectCollection GetRelated(string relatedClass)
        {
            var id = this["DeviceID"] as string;
            var found = new List<ManagementObject>();
            if (className == "Win32_LogicalDisk" && relatedClass == "Win32_DiskPartition")
            {
                var device = DiskTree.MountedDevice(id);
                if (device != null) found.Add(new ManagementObject("Win32_DiskPartition", device));
            }
            else if (className == "Win32_DiskPartition" && relatedClass == "Win32_DiskDrive")
                found.AddRange(DiskTree.Disks().Where(d => DiskTree.IsPartitionOf(id, d)));
            return new ManagementObjectCollection(found);
        }
    }

    public class ManagementClass : ManagementObject
    {
        private readonly string path;
        public ManagementClass(string path) : base(path) { this.path = path; }

        public ManagementObjectCollection GetInstances() =>
            new ManagementObjectCollection(path == "Win32_DiskDrive" ? DiskTree.Disks() : new List<ManagementObject>());
    }

    internal static class DiskTree
    {
        private static string Root => Environment.GetEnvironmentVariable("SECURITY_SYSROOT") is string r && r != "" ? r : "/";
        private static string ById => Under("/dev/disk/by-id");
        private static string Under(string path) => Path.Combine(Root, path.TrimStart('/'));

        [DllImport("libc", SetLastError = true)]
        private static extern int readlink(string path, byte[] buffer, int size);

        /// <summary>The device a path stands for, following links, as a path from the root (/dev/sdb1).</summary>
        private static string Resolve(string path)
        {
            for (int i = 0; i < 16; i++)
            {
                var buffer = new byte[4096];
                int n = readlink(Under(path), buffer, buffer.Length);
                if (n <= 0) break;
                var target = Encoding.UTF8.GetString(buffer, 0, n);
                path = target.StartsWith("/") ? target : Path.GetFullPath(Path.Combine(Path.GetDirectoryName(path), target));
            }
            return path;
        }

        private static string Trim(string path) => path.Length > 1 ? path.TrimEnd('/') : path;

        /// <summary>The device mounted at a mount point (the last mount there counts), or null.</summary>
        internal static string MountedDevice(string mountPoint)
        {
            var file = Under("/proc/mounts");
            if (mountPoint == null || !File.Exists(file)) return null;
            string device = null;
            foreach (var line in File.ReadAllLines(file))
            {
                var f = line.Split(' ');
                if (f.Length < 2) continue;
                var dir = Regex.Replace(f[1], @"\\([0-7]{3})", m => ((char)Convert.ToInt32(m.Groups[1].Value, 8)).ToString());
                if (Trim(dir) == Trim(mountPoint)) device = f[0];
            }
            return device != null && device.StartsWith("/dev/") ? Resolve(device) : null;
        }

        private static IEnumerable<string> Names() =>
            Directory.Exists(ById) ? Directory.GetFileSystemEntries(ById).Select(Path.GetFileName).OrderBy(n => n, StringComparer.Ordinal) : Enumerable.Empty<string>();

        /// <summary>Every disk named in by-id, once, by its preferred name (usb- first, wwn- last).</summary>
        internal static List<ManagementObject> Disks() =>
            Names().Where(n => !Regex.IsMatch(n, @"-part\d+$"))
                .GroupBy(n => Resolve("/dev/disk/by-id/" + n))
                .Select(g => g.OrderBy(n => n.StartsWith("usb-") ? 0 : n.StartsWith("wwn-") ? 2 : 1).First())
                .Select(n => new ManagementObject("Win32_DiskDrive", Resolve("/dev/disk/by-id/" + n), PnpDeviceId(n)))
                .ToList();

        /// <summary>Whether a device is the disk itself or one of its by-id partitions.</summary>
        internal static bool IsPartitionOf(string device, ManagementObject disk)
        {
            var diskDevice = (string)disk["DeviceID"];
            return device == diskDevice || Names().Any(n =>
                Regex.IsMatch(n, @"-part\d+$") && Resolve("/dev/disk/by-id/" + n) == device &&
                Resolve("/dev/disk/by-id/" + Regex.Replace(n, @"-part\d+$", "")) == diskDevice);
        }

        /// <summary>usb-Vendor_Product_Name_SERIAL-0:0 gives USBSTOR\DISK&amp;VEN_Vendor&amp;PROD_Product_Name\SERIAL&amp;0.</summary>
        private static string PnpDeviceId(string name)
        {
            int dash = name.IndexOf('-');
            var bus = dash > 0 ? name.Substring(0, dash) : "disk";
            var parts = Regex.Replace(name.Substring(dash + 1), @"-\d+(:\d+)+$", "").Split('_');
            var product = string.Join("_", parts.Skip(1).Take(parts.Length - 2));
            return (bus == "usb" ? "USBSTOR" : bus.ToUpperInvariant()) +
                $@"\DISK&VEN_{parts[0]}&PROD_{product}\{parts[parts.Length - 1]}&0";
        }
    }
}
