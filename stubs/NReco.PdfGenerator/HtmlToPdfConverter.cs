// Stand-in for the outside library NReco.PdfGenerator, written from the program's callers: HTML
// to PDF. Like the library, it has the program wkhtmltopdf do the work; here the program is the
// one found on the PATH (Debian package wkhtmltopdf). Where there is none, GeneratePdf fails with
// an error that says so, which the callers catch as any failure to write the PDF.
using System;
using System.Diagnostics;
using System.IO;
using System.Text;

namespace NReco.PdfGenerator
{
    public class HtmlToPdfConverter
    {
        private const string Programa = "wkhtmltopdf";

        /// <summary>The PDF of an HTML document.</summary>
        public byte[] GeneratePdf(string htmlContent)
        {
            string executavel = Localizar();
            if (executavel == null)
                throw new Exception("Não foi possível gerar o PDF: o programa " + Programa + " não foi encontrado no PATH.");

            string pasta = Path.Combine(Path.GetTempPath(), "pdf-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(pasta);
            try
            {
                string html = Path.Combine(pasta, "documento.html");
                string pdf = Path.Combine(pasta, "documento.pdf");
                File.WriteAllText(html, htmlContent ?? "", new UTF8Encoding(false));

                var inicio = new ProcessStartInfo(executavel, "-q --encoding utf-8 \"" + html + "\" \"" + pdf + "\"")
                {
                    UseShellExecute = false,
                    CreateNoWindow = true,
                    RedirectStandardError = true,
                    RedirectStandardOutput = true
                };
                using (Process processo = Process.Start(inicio))
                {
                    processo.StandardOutput.ReadToEnd();
                    string erros = processo.StandardError.ReadToEnd();
                    processo.WaitForExit();
                    if (!File.Exists(pdf) || new FileInfo(pdf).Length == 0)
                        throw new Exception("O programa " + Programa + " não gerou o PDF (código " + processo.ExitCode + "): " + erros.Trim());
                }
                return File.ReadAllBytes(pdf);
            }
            finally
            {
                try { Directory.Delete(pasta, true); } catch (IOException) { } catch (UnauthorizedAccessException) { }
            }
        }

        private static string Localizar()
        {
            string caminhos = Environment.GetEnvironmentVariable("PATH") ?? "";
            foreach (string pasta in caminhos.Split(Path.PathSeparator))
            {
                if (pasta.Length == 0) continue;
                foreach (string nome in new[] { Programa, Programa + ".exe" })
                {
                    string candidato = Path.Combine(pasta, nome);
                    if (File.Exists(candidato)) return candidato;
                }
            }
            return null;
        }
    }
}
