// Stand-in for the Microsoft Scripting Runtime COM library (FileSystemObject, TextStream): the members the program calls, on System.IO.
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace Scripting
{
    // VB's CreateObject("Scripting.FileSystemObject") finds this class by its ProgId among the assemblies beside the program.
    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        // Deletes the folder with everything in it.
        public void DeleteFolder(string FolderSpec)
        {
            Directory.Delete(FolderSpec, true);
        }

        // IOMode 1 reads, 8 appends, any other writes; Format -1 is Unicode, else plain text
        // (UTF-8 without a byte-order mark: ASCII text stays ASCII).
        // Create (make a missing file for reading) is not done: the callers pass False.
        public TextStream OpenTextFile(string FileName, int IOMode = 1, bool Create = false, int Format = 0)
        {
            Encoding encoding = Format == -1 ? Encoding.Unicode : new UTF8Encoding(false);
            if (IOMode == 1)
                return new TextStream(new StreamReader(FileName, encoding));
            return new TextStream(new StreamWriter(FileName, IOMode == 8, encoding));
        }

        // Overwrite false fails when the file exists.
        public TextStream CreateTextFile(string FileName, bool Overwrite = true)
        {
            FileStream stream = new FileStream(FileName, Overwrite ? FileMode.Create : FileMode.CreateNew, FileAccess.Write);
            return new TextStream(new StreamWriter(stream, new UTF8Encoding(false)));
        }
    }

    public class TextStream
    {
        private readonly StreamReader reader;
        private readonly StreamWriter writer;

        internal TextStream(StreamReader reader)
        {
            this.reader = reader;
        }

        internal TextStream(StreamWriter writer)
        {
            this.writer = writer;
        }

        public bool AtEndOfStream => reader.EndOfStream;

        public string ReadLine()
        {
            return reader.ReadLine();
        }

        public void WriteLine(string Text)
        {
            writer.WriteLine(Text);
        }

        public void Close()
        {
            if (reader != null) reader.Close();
            if (writer != null) writer.Close();
        }
    }
}
