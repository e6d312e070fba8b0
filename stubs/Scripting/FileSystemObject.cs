// Stands in for the Scripting runtime's FileSystemObject (scrrun.dll, COM), which this machine
// does not have: FileSystemObject, FileSystemObjectClass and Folder, with the members FiberView
// calls, over System.IO. ProgId "Scripting.FileSystemObject" lets CreateObject find it: under
// Mono, CreateObject searches the DLLs of the application folder for a class of that ProgId or
// full name.
using System;
using System.IO;
using System.Runtime.InteropServices;

namespace Scripting
{
    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        // Errors come as the runtime's own numbers (0x800A0000 + n), so Err.Number reads n.
        internal static COMException Error(int number, string message)
        {
            return new COMException(message, unchecked((int)0x800A0000) | number);
        }

        public bool FolderExists(string FolderSpec)
        {
            return Directory.Exists(FolderSpec);
        }

        public bool FileExists(string FileSpec)
        {
            return File.Exists(FileSpec);
        }

        /// <summary>With OverWriteFiles false an existing destination raises error 58.</summary>
        public void CopyFile(string Source, string Destination, bool OverWriteFiles = true)
        {
            if (!File.Exists(Source)) throw Error(53, "File not found");
            if (!OverWriteFiles && File.Exists(Destination)) throw Error(58, "File already exists");
            File.Copy(Source, Destination, true);
        }

        /// <summary>A folder that already exists raises error 58; the parent must exist.</summary>
        public Folder CreateFolder(string Path)
        {
            if (Directory.Exists(Path) || File.Exists(Path)) throw Error(58, "File already exists");
            string parent = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(Path));
            if (!Directory.Exists(parent)) throw Error(76, "Path not found");
            Directory.CreateDirectory(Path);
            return new Folder(Path);
        }

        /// <summary>Deletes the folder with everything in it.</summary>
        public void DeleteFolder(string FolderSpec, bool Force = false)
        {
            if (!Directory.Exists(FolderSpec)) throw Error(76, "Path not found");
            Directory.Delete(FolderSpec, true);
        }

        public Folder GetFolder(string FolderPath)
        {
            if (!Directory.Exists(FolderPath)) throw Error(76, "Path not found");
            return new Folder(FolderPath);
        }
    }

    /// <summary>The creatable class of the interop assembly; it is the same object.</summary>
    public class FileSystemObjectClass : FileSystemObject
    {
    }

    public class Folder
    {
        private readonly string path;

        internal Folder(string path)
        {
            this.path = path;
        }

        public DateTime DateCreated
        {
            get { return Directory.GetCreationTime(path); }
        }
    }
}
