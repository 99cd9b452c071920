// Stand-in for the Windows Script Runtime COM class Scripting.FileSystemObject (scrrun.dll), which
// 008 creates with CreateObject("Scripting.FileSystemObject") (FunNorrivo_IncidenciasAPI.vb).
// Mono has no COM: its CreateObject loads the program's folder and takes the class whose ProgId
// fits, so this assembly only has to sit beside the program. Only the members called, doing the
// file work for real.
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace Scripting
{
    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        public TextStream CreateTextFile(string FileName, bool Overwrite = true)
        {
            var archivo = new FileStream(FileName, Overwrite ? FileMode.Create : FileMode.CreateNew, FileAccess.Write);
            return new TextStream(new StreamWriter(archivo, Encoding.Default) { NewLine = "\r\n" });
        }
    }

    public class TextStream
    {
        private readonly StreamWriter escritor;

        internal TextStream(StreamWriter escritor)
        {
            this.escritor = escritor;
        }

        public void WriteLine(string Text = "")
        {
            escritor.WriteLine(Text);
        }

        public void Close()
        {
            escritor.Dispose();
        }
    }
}
