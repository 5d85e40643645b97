namespace RFDRobo
{
    using Microsoft.Win32;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;

    public class UnRar
    {
        [DebuggerNonUserCode]
        public UnRar()
        {
        }

        public void ExtractUnRar(string destino, string caminhoOrigem, ref string Arguments, ref string WorkingDiretorio)
        {
            object comandoAbrir;
            string arguments;
            Process process;
            string fileName;
            RegistryKey chaveWinRAR = Registry.ClassesRoot.OpenSubKey(@"WinRAR\Shell\Open\Command");
            comandoAbrir = RuntimeHelpers.GetObjectValue(chaveWinRAR.GetValue(""));
            fileName = comandoAbrir.ToString();
            fileName = fileName.Substring(1, fileName.Length - 7);
            chaveWinRAR.Close();
            arguments = " X -o+  \"" + caminhoOrigem + "\"  \"" + destino + "\"";
            Arguments = arguments;
            ProcessStartInfo info = new ProcessStartInfo();
            info.UseShellExecute = false;
            info.FileName = fileName;
            info.Arguments = arguments;
            info.WindowStyle = ProcessWindowStyle.Hidden;
            info.WorkingDirectory = destino + @"\";
            WorkingDiretorio = destino + @"\";
            process = new Process();
            process.StartInfo = info;
            process.Start();
            process.Close();
            process.Dispose();
            process = null;
        }
    }
}
