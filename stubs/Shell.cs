// Part of the stand-ins for the shell controls, which are the product's own COM DLL and can't be
// had here: the shell namespace that every control shows, built on this machine's file system.
// Desktop is the root (IdList 0); its children are My Computer (whose child is "/"), the
// Personal folder ($HOME), Network (empty), then the items of $HOME/Desktop.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using welrelix.scpax.interop;

namespace welrelix.scpax.stubs
{
    /// <summary>One folder or item of the shell namespace, named by its path or a virtual key.</summary>
    internal sealed class ShellItem
    {
        public ShellItem(string key)
        {
            Key = key;
        }

        /// <summary>The file-system path, or "::" and a name for a virtual folder.</summary>
        public string Key { get; }

        public bool IsFileSystem => !Key.StartsWith("::");

        public string PathName => IsFileSystem ? Key : "";

        public int IdList => Shell.IdOf(Key);

        public bool IsFolder => !IsFileSystem || Directory.Exists(Key);

        public string DisplayName
        {
            get
            {
                if (Key == Shell.Desktop.Key) return "Desktop";
                if (Key == Shell.MyComputer.Key) return "My Computer";
                if (Key == Shell.Network.Key) return "Network";
                if (Key == Shell.Home) return "My Documents";
                return Key == "/" ? "/" : Path.GetFileName(Key);
            }
        }

        public string TypeName => IsFolder ? "File Folder" : (Path.GetExtension(Key).TrimStart('.').ToUpperInvariant() + " File").TrimStart();

        public long Size => IsFileSystem && !IsFolder ? new FileInfo(Key).Length : 0;

        public ShellItem Parent
        {
            get
            {
                if (Key == Shell.Desktop.Key) return null;
                if (!IsFileSystem || Key == Shell.Home) return Shell.Desktop;
                if (Key == "/") return Shell.MyComputer;
                return new ShellItem(Path.GetDirectoryName(Key));
            }
        }

        /// <summary>The folder's items, folders first, each group by name; hidden (dot) files left out.</summary>
        public IEnumerable<ShellItem> Children(bool foldersOnly)
        {
            var items = new List<ShellItem>();
            if (Key == Shell.Desktop.Key)
            {
                items.Add(Shell.MyComputer);
                items.Add(new ShellItem(Shell.Home));
                items.Add(Shell.Network);
                items.AddRange(new ShellItem(Path.Combine(Shell.Home, "Desktop")).Children(foldersOnly));
            }
            else if (Key == Shell.MyComputer.Key)
            {
                items.Add(new ShellItem("/"));
            }
            else if (IsFileSystem && Directory.Exists(Key))
            {
                try
                {
                    var dir = new DirectoryInfo(Key);
                    IEnumerable<FileSystemInfo> entries = dir.GetDirectories().OrderBy(d => d.Name, StringComparer.OrdinalIgnoreCase);
                    if (!foldersOnly) entries = entries.Concat(dir.GetFiles().OrderBy(f => f.Name, StringComparer.OrdinalIgnoreCase));
                    items.AddRange(entries.Where(e => !e.Name.StartsWith(".")).Select(e => new ShellItem(e.FullName)));
                }
                catch (UnauthorizedAccessException)
                {
                }
            }
            return items.Where(i => !foldersOnly || i.IsFolder);
        }

        public override bool Equals(object obj) => obj is ShellItem other && other.Key == Key;

        public override int GetHashCode() => Key.GetHashCode();
    }

    /// <summary>The namespace's roots, the IdList table, the CSIDL folders, the images and the verbs.</summary>
    internal static class Shell
    {
        public static readonly ShellItem Desktop = new ShellItem("::Desktop");
        public static readonly ShellItem MyComputer = new ShellItem("::MyComputer");
        public static readonly ShellItem Network = new ShellItem("::Network");
        private static readonly List<string> keys = new List<string> { Desktop.Key };

        public static string Home => Environment.GetFolderPath(Environment.SpecialFolder.UserProfile);

        /// <summary>Raised after a verb has changed the file system.</summary>
        public static event Action Changed;

        public static int IdOf(string key)
        {
            lock (keys)
            {
                int id = keys.IndexOf(key);
                if (id >= 0) return id;
                keys.Add(key);
                return keys.Count - 1;
            }
        }

        public static ShellItem FromIdList(int id)
        {
            lock (keys) return id >= 0 && id < keys.Count ? new ShellItem(keys[id]) : null;
        }

        public static ShellItem FromPath(string path)
        {
            if (string.IsNullOrEmpty(path)) return Desktop;
            string full = Path.GetFullPath(path).TrimEnd('/');
            return new ShellItem(full.Length > 0 ? full : "/");
        }

        /// <summary>Desktop, Drives and Network are virtual; Personal is $HOME; the others lie under $HOME as their names say.</summary>
        public static ShellItem FromCSIDL(TPTxCSIDL csidl)
        {
            switch (csidl)
            {
                case TPTxCSIDL.csidlDesktop: return Desktop;
                case TPTxCSIDL.csidlDrives: return MyComputer;
                case TPTxCSIDL.csidlNetwork: return Network;
                case TPTxCSIDL.csidlPersonal: return new ShellItem(Home);
                case TPTxCSIDL.csidlDesktopDirectory: return new ShellItem(Path.Combine(Home, "Desktop"));
                case TPTxCSIDL.csidlNone: return null;
                // Each remaining CSIDL becomes a folder under $HOME named after its enum member
                // without the "csidl" prefix, whether or not that folder exists; for example, a
                // member csidlX would give $HOME/X. The Windows shell looks these special folders
                // up in its own settings instead.
                default: return new ShellItem(Path.Combine(Home, csidl.ToString().Substring("csidl".Length)));
            }
        }

        public static TPTxCSIDL CSIDLOf(ShellItem item)
        {
            foreach (TPTxCSIDL csidl in Enum.GetValues(typeof(TPTxCSIDL)))
                if (item.Equals(FromCSIDL(csidl))) return csidl;
            return TPTxCSIDL.csidlNone;
        }

        public static bool CSIDLEqualsIdList(int idList, TPTxCSIDL csidl)
        {
            ShellItem folder = FromCSIDL(csidl);
            return folder != null && folder.IdList == idList;
        }

        public const int ClosedFolderImage = 0, OpenFolderImage = 1, FileImage = 2;

        /// <summary>Blank placeholder icons that stand for the system image list.</summary>
        public static readonly ImageList SmallImages = Placeholders(16), LargeImages = Placeholders(32);

        private static ImageList Placeholders(int size)
        {
            var list = new ImageList { ImageSize = new Size(size, size), ColorDepth = ColorDepth.Depth24Bit };
            foreach (Color color in new[] { Color.Goldenrod, Color.Gold, Color.WhiteSmoke })
            {
                var image = new Bitmap(size, size);
                using (Graphics g = Graphics.FromImage(image))
                {
                    g.FillRectangle(new SolidBrush(color), 1, 2, size - 3, size - 4);
                    g.DrawRectangle(Pens.Gray, 1, 2, size - 3, size - 4);
                }
                list.Images.Add(image);
            }
            return list;
        }

        public static int ImageIndex(ShellItem item, bool open)
        {
            return item.IsFolder ? (open ? OpenFolderImage : ClosedFolderImage) : FileImage;
        }

        /// <summary>The first of name, "name (2)", "name (3)" … that is free in the folder.</summary>
        public static string FreeName(string folder, string name)
        {
            string stem = Path.GetFileNameWithoutExtension(name), ext = Path.GetExtension(name);
            string path = Path.Combine(folder, name);
            for (int n = 2; File.Exists(path) || Directory.Exists(path); n++)
                path = Path.Combine(folder, stem + " (" + n + ")" + ext);
            return path;
        }

        public static string CreateNewFolder(ShellItem folder)
        {
            string path = FreeName(folder.PathName, "New Folder");
            Directory.CreateDirectory(path);
            return path;
        }

        /// <summary>Runs a verb on items: delete, cut, copy, properties; paste takes the one folder to paste into.</summary>
        public static void DoCommand(string verb, IList<ShellItem> items, IWin32Window owner)
        {
            switch (verb.ToLowerInvariant())
            {
                // Deletion here is permanent and recursive and asks for no confirmation, whereas
                // the Windows shell's delete verb normally sends items to the Recycle Bin.
                case "delete":
                    foreach (ShellItem item in items.Where(i => i.IsFileSystem))
                    {
                        if (Directory.Exists(item.Key)) Directory.Delete(item.Key, true);
                        else File.Delete(item.Key);
                    }
                    break;
                case "cut":
                case "copy":
                    var paths = new StringCollection();
                    paths.AddRange(items.Where(i => i.IsFileSystem).Select(i => i.Key).ToArray());
                    if (paths.Count == 0) return;
                    var data = new DataObject();
                    data.SetFileDropList(paths);
                    // DROPEFFECT_MOVE is 2, DROPEFFECT_COPY 1.
                    data.SetData("Preferred DropEffect", new MemoryStream(BitConverter.GetBytes(verb.ToLowerInvariant() == "cut" ? 2 : 1)));
                    Clipboard.SetDataObject(data, true);
                    return;
                case "paste":
                    if (!Clipboard.ContainsFileDropList() || items.Count != 1 || !items[0].IsFileSystem) return;
                    var effect = Clipboard.GetData("Preferred DropEffect") as MemoryStream;
                    bool move = effect != null && effect.ReadByte() == 2;
                    Transfer(Clipboard.GetFileDropList().Cast<string>(), items[0].Key, move);
                    if (move) Clipboard.Clear();
                    break;
                case "properties":
                    foreach (ShellItem item in items) ShowProperties(item, owner);
                    return;
                default:
                    return;
            }
            Changed?.Invoke();
        }

        /// <summary>Moves or copies files and folders into a folder, under a free name where the name is taken.</summary>
        public static void Transfer(IEnumerable<string> sources, string folder, bool move)
        {
            foreach (string source in sources)
            {
                string target = FreeName(folder, Path.GetFileName(source.TrimEnd('/')));
                if (move && Directory.Exists(source)) Directory.Move(source, target);
                else if (move) File.Move(source, target);
                else CopyTree(source, target);
            }
            Changed?.Invoke();
        }

        private static void CopyTree(string source, string target)
        {
            if (File.Exists(source))
            {
                File.Copy(source, target);
                return;
            }
            Directory.CreateDirectory(target);
            foreach (string entry in Directory.GetFileSystemEntries(source))
                CopyTree(entry, Path.Combine(target, Path.GetFileName(entry)));
        }

        /// <summary>Renames a file or folder in place; the renamed item, or null when the name is empty or taken.</summary>
        public static ShellItem Rename(ShellItem item, string newName)
        {
            string target = Path.Combine(Path.GetDirectoryName(item.Key), newName ?? "");
            if (!item.IsFileSystem || string.IsNullOrEmpty(newName) || File.Exists(target) || Directory.Exists(target)) return null;
            if (Directory.Exists(item.Key)) Directory.Move(item.Key, target);
            else File.Move(item.Key, target);
            return new ShellItem(target);
        }

        private static void ShowProperties(ShellItem item, IWin32Window owner)
        {
            string text = "Name: " + item.DisplayName + "\nPath: " + item.PathName + "\nType: " + item.TypeName;
            if (item.IsFileSystem)
            {
                var info = item.IsFolder ? (FileSystemInfo)new DirectoryInfo(item.Key) : new FileInfo(item.Key);
                text += "\nSize: " + (item.IsFolder ? ((DirectoryInfo)info).EnumerateFiles("*", SearchOption.AllDirectories).Sum(f => f.Length) : item.Size) + " bytes\nCreated: " + info.CreationTime + "\nModified: " + info.LastWriteTime;
            }
            // Properties shows a plain text dialog built here rather than the Windows shell's
            // property sheet for the item.
            using (var form = new Form { Text = item.DisplayName + " Properties", FormBorderStyle = FormBorderStyle.FixedDialog, ClientSize = new Size(360, 150), StartPosition = FormStartPosition.CenterParent })
            {
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(275, 115) };
                form.Controls.Add(new Label { Text = text, Location = new Point(10, 10), Size = new Size(340, 100) });
                form.Controls.Add(ok);
                form.AcceptButton = ok;
                form.ShowDialog(owner);
            }
        }
    }

    /// <summary>A folder as the controls hand it out (IPTxShFolder); setting it moves its control.</summary>
    internal sealed class ShellFolder : IPTxShFolder
    {
        private readonly Action<ShellItem> changed;

        public ShellFolder(ShellItem item, Action<ShellItem> changed)
        {
            Item = item;
            this.changed = changed;
        }

        /// <summary>The folder; the control sets this without being told again.</summary>
        public ShellItem Item { get; set; }

        public int IdList { get => Item.IdList; set => Go(Shell.FromIdList(value)); }

        public string PathName { get => Item.PathName; set => Go(Shell.FromPath(value)); }

        public TPTxCSIDL CSIDL { get => Shell.CSIDLOf(Item); set => Go(Shell.FromCSIDL(value)); }

        public void Clear() => Go(Shell.Desktop);

        public bool IsEqual(IPTxShFolder aCompareTo) => aCompareTo != null && aCompareTo.IdList == IdList;

        public void Assign(IPTxShFolder aSource) => Go(Shell.FromIdList(aSource.IdList));

        private void Go(ShellItem item)
        {
            if (item == null) return;
            Item = item;
            changed?.Invoke(item);
        }
    }
}
