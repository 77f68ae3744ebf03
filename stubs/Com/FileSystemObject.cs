// Stand-in for the Windows Script Host file system object ("Scripting.FileSystemObject"), which cannot be had here:
// there is no COM, and CreateObject finds this class by its ProgId among the assemblies beside the caller.
// Written from its one caller (031 JS_Client.PartionID): GetDriveName, GetDrive, Drive.IsReady, Drive.SerialNumber.
// Drive "C:" is this machine's root volume; its serial number comes from the volume's file system id (statvfs).
using System;
using System.IO;
using System.Runtime.InteropServices;

namespace Cyvotor.Com.Scripting
{
    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        /// <summary>"C:" for a path on drive C or, on this machine, for any rooted path (the root volume); "" otherwise.</summary>
        public string GetDriveName(string path)
        {
            if (string.IsNullOrEmpty(path)) return "";
            if (path.Length >= 2 && path[1] == ':' && char.IsLetter(path[0])) return char.ToUpperInvariant(path[0]) + ":";
            return path[0] == '/' ? "C:" : "";
        }

        /// <summary>The drive of a letter, "X:" or "X:\"; only C (the root volume) exists here.</summary>
        public Drive GetDrive(string driveSpec)
        {
            string letter = (driveSpec ?? "").TrimEnd('\\', '/', ':').ToUpperInvariant();
            if (letter != "C") throw new IOException("Drive not found: " + driveSpec);
            return new Drive("/");
        }
    }

    public class Drive
    {
        private readonly string _root;

        internal Drive(string root) { _root = root; }

        public bool IsReady { get { return new DriveInfo(_root).IsReady; } }

        /// <summary>The volume's 32-bit serial number: its file system id (statvfs f_fsid, 64-bit Linux layout).</summary>
        public int SerialNumber
        {
            get
            {
                IntPtr buffer = Marshal.AllocHGlobal(512);
                try
                {
                    if (statvfs(_root, buffer) != 0) throw new IOException("statvfs failed for " + _root);
                    // f_fsid follows f_bsize, f_frsize and the six block and inode counts, each 8 bytes on 64-bit systems.
                    long fsid = Marshal.ReadInt64(buffer, 8 * 8);
                    return (int)(fsid ^ (fsid >> 32));
                }
                finally
                {
                    Marshal.FreeHGlobal(buffer);
                }
            }
        }

        [DllImport("libc", SetLastError = true)]
        private static extern int statvfs(string path, IntPtr buf);
    }
}
