// Stand-in for the Windows Script Host object library (WshShell, IWshShortcut): a shortcut is written as a small text file.
using System.IO;

namespace IWshRuntimeLibrary
{
    public class WshShell
    {
        // Opens the shortcut at the path: an existing one is read, a new one is written by Save.
        public IWshShortcut CreateShortcut(string PathLink)
        {
            return new IWshShortcut(PathLink);
        }
    }

    // One "Name=value" line per property.
    public class IWshShortcut
    {
        private readonly string path;

        public string TargetPath = "";
        public int WindowStyle = 1;
        public string IconLocation = "";

        internal IWshShortcut(string path)
        {
            this.path = path;
            if (!File.Exists(path)) return;
            foreach (string line in File.ReadAllLines(path))
            {
                int eq = line.IndexOf('=');
                if (eq < 0) continue;
                string value = line.Substring(eq + 1);
                switch (line.Substring(0, eq))
                {
                    case "TargetPath": TargetPath = value; break;
                    case "WindowStyle": int.TryParse(value, out WindowStyle); break;
                    case "IconLocation": IconLocation = value; break;
                }
            }
        }

        public void Save()
        {
            File.WriteAllLines(path, new[] { "TargetPath=" + TargetPath, "WindowStyle=" + WindowStyle, "IconLocation=" + IconLocation });
        }
    }
}
