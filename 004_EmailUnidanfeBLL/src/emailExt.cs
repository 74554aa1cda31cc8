/*
 * Writes the auxiliary XML that goes with a fiscal-note print job, sends an email with file
 * attachments over SMTP, and builds an HTML email body. CriarArquivoAuxiliar and
 * CriarEmailUnidanfe both read the logged-in company from DadosEmpresaLogada, so that field must
 * be set before either is called. CriarArquivoAuxiliar uses it to pick logo images from an Imagens
 * folder next to the running assembly. CriarEmailUnidanfe reads settings from a configuration
 * DataTable by CHAVE code, builds the message from two combo-box item lists, sends it and reports
 * the result in modal dialogs. HtmlEmail stands alone and only joins markup around its arguments.
 */
using System;
using System.Data;
using System.IO;
using System.Net;
using System.Net.Mail;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using Extencoes_Solar.Solar.Extencao;
using Key.Entidades;
using Solar.Core;
using System.Xml;
using System.Net.Mime;

namespace EmailUnidanfe.BLL
{
    public class emailExt
    {


        public string executavelUninfe;

        public string senhaEmail;
        public string EmailRemetente;
        public string NomeRemetente;
        public ToolStripComboBox Destinatarios = new ToolStripComboBox();
        public string Assunto;

        public ToolStripComboBox Anexo = new ToolStripComboBox();

        /// <summary>
        /// Company of the current session. Its CGC names the logo files, and NEmpr, Fant and CGC go
        /// into the email subject and body.
        /// </summary>
        public Key_Empresa DadosEmpresaLogada;

        private Form frmModalGlobalImput = new Form();

        /// <summary>
        /// CriarEmailUnidanfe replaces this with a new message box each time it shows an error or a
        /// success dialog.
        /// </summary>
        private Form frmModalGlobal = new Form();

        private string CC;
        

        /// <summary>
        /// Writes an XML file with root outrasInf holding the logo path, copy count, orientation,
        /// an additional image path and an optional change value. The target is localSalvarArquivo
        /// + Documento + "_" + nomedoArquivo, so "C:\nf\" + "123" + "_aux.XML" gives
        /// C:\nf\123_aux.XML. A blank nomedoArquivo drops the underscore. Any failure is rethrown
        /// as a plain Exception that carries only the original message.
        /// </summary>
        public void CriarArquivoAuxiliar(string localSalvarArquivo, string Documento, string nomedoArquivo = "aux.XML", int copias = 1, string orientacao = "RETRATO", string troco = "")
        {
            try
            {

                var vlocal = localSalvarArquivo + Documento + (nomedoArquivo.Trim() != "" ? "_" : "") + nomedoArquivo;

                // Collapses doubled backslashes left by the concatenation. For example, "C:\nf\"
                // joined with "\123" becomes "C:\nf\123".
                vlocal = vlocal.Replace("\\\\", "\\");
              
                if (Directory.Exists(localSalvarArquivo) == false) Directory.CreateDirectory(localSalvarArquivo);
                // Any existing file is removed first so the writer starts from an empty file.
                if (File.Exists(vlocal)) File.Delete(vlocal);

                // Folder of the running assembly, upper-cased. The image lookups below use its
                // Imagens subfolder.
                string lbj_Caminho = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location.Trim().ToUpper());

                var oXmlTextWriter = new XmlTextWriter(vlocal, Encoding.UTF8);
                oXmlTextWriter.Formatting = Formatting.Indented;
                oXmlTextWriter.Indentation = 2;
                oXmlTextWriter.WriteStartDocument();
                oXmlTextWriter.WriteStartElement("outrasInf");

                // A logo named after the company CGC comes first, then the generic minhaLogo.bmp.
                // If neither exists, no logotipo element is written.
                if (File.Exists(lbj_Caminho + @"\Imagens\" + DadosEmpresaLogada.CGC + ".bmp"))
                    oXmlTextWriter.WriteElementString("logotipo", lbj_Caminho + @"\Imagens\" + DadosEmpresaLogada.CGC + ".bmp");
                else
                {
                    if (File.Exists(lbj_Caminho + @"\Imagens\minhaLogo.bmp"))
                        oXmlTextWriter.WriteElementString("logotipo", lbj_Caminho + @"\Imagens\minhaLogo.bmp");
                }

                oXmlTextWriter.WriteElementString("copias", copias.ToString());
                oXmlTextWriter.WriteElementString("configuracao", orientacao);
                oXmlTextWriter.WriteElementString("poweredSite", "www.softwarehouse.example");

                // Uses the same fallback order for the additional image, with the file names
                // exactly as written here. If neither file exists, the element is left out.
                if (File.Exists(lbj_Caminho + @"\Imagens\" + DadosEmpresaLogada.CGC + "Adicional.bmp"))
                    oXmlTextWriter.WriteElementString("imagemAdicional", lbj_Caminho + @"\Imagens\" + DadosEmpresaLogada.CGC + "Adicional.bmp");
                else
                {
                    if (File.Exists(lbj_Caminho + @"\Imagens\minihaLogoAdicional.bmp"))
                        oXmlTextWriter.WriteElementString("imagemAdicional", lbj_Caminho + @"\Imagens\minihaLogoAdicional.bmp");
                }

                // Written on every call, whatever images were found.
                oXmlTextWriter.WriteElementString("alturaImagemAdicional", "1000");

                // The troco element appears only when a non-blank change value is passed.
                if (troco.Trim() != "")
                    oXmlTextWriter.WriteElementString("troco", troco);


                oXmlTextWriter.WriteEndElement();

                // Closing flushes the buffered XML to disk and ends the document.
                oXmlTextWriter.Close();

            }

            catch (Exception ex)
            {
                throw new Exception("Encontramos problemas para criar o arquivo XML auxiliar para sua Nota Fiscal." + "\r\n" + ex.Message);
            }
        }

        /// <summary>
        /// Sends one message to every address in oListaEmailsdestino, attaching every file path in
        /// oListaArquivosAnexo. Returns true only when Send completes. Errors are not thrown: they
        /// are shown in a modal dialog and the method returns false. A success dialog follows only
        /// when mostrarmensagem is true.
        /// </summary>
        public bool CriarEmailUnidanfe(System.Data.DataTable dtConfigGeral, ToolStripComboBox oListaArquivosAnexo, ToolStripComboBox oListaEmailsdestino, string rotuloRelatorio, string Documento,  string extencao = ".pdf", bool forcardoSolar = false, bool mostrarmensagem=true)
        {
            bool functionReturnValue = false;

            string vSMTP = default(string);
            string vPortaSMTP = default(string);
            string vemailDestino  = default(string);
            DataView tbDavMontada = new DataView();
          
            // Configuration rows are keyed by CHAVE, with the value in column Dados. Each block
            // below changes RowFilter and reads only the first matching row.
            tbDavMontada = new DataView(dtConfigGeral);
            var cFiltro = "CHAVE = 49";
            tbDavMontada.RowFilter = cFiltro;
            if (tbDavMontada.Count > 0)
                vemailDestino = tbDavMontada[0].Row["Dados"].ToString().ToLower();

            // Setting forcardoSolar blanks the configured address so the default address below
            // takes over.
            if (forcardoSolar)
                    vemailDestino = "";

            if (vemailDestino.Trim() == "")
                vemailDestino = "arquivos@remetente.example";

            var vSenhaEmail = "";
            cFiltro = "CHAVE = 50";
            tbDavMontada.RowFilter = cFiltro;
            if (tbDavMontada.Count > 0)
                vSenhaEmail = tbDavMontada[0].Row["Dados"].ToString();
            if (vSenhaEmail.Trim() == "")
                vSenhaEmail = "<SENHA_PADRAO>";
            // When the default address is in use, the default password is used no matter what key
            // 50 holds.
            if (vemailDestino.Trim() == "arquivos@remetente.example")
                vSenhaEmail = "<SENHA_PADRAO>";
            if (vSenhaEmail.Trim() == "")
                vemailDestino = "";
   
        
            //'-- SMTP
            cFiltro = "CHAVE = 51";
            tbDavMontada.RowFilter = cFiltro;
            if (tbDavMontada.Count > 0)
                vSMTP = tbDavMontada[0].Row["Dados"].ToString().ToLower();
            if (vSMTP.Trim() == "")
                vSMTP = "smtp.live.com";
            // Key 51 gives the host, lower-cased. It falls back to the default host when blank or
            // when the default address is in use.
            if (vemailDestino.Trim() == "arquivos@remetente.example")
                vSMTP = "smtp.live.com";
          
                //'-- Porta SMTP
            cFiltro = "CHAVE = 53";
            tbDavMontada.RowFilter = cFiltro;
            if (tbDavMontada.Count > 0)
                vPortaSMTP = tbDavMontada[0].Row["Dados"].ToString();
            // Key 53 gives the port. A blank value becomes "587".
            if (vPortaSMTP.Trim() == "")
                vPortaSMTP = "587";
         

        
            string sRemetente = "";
            //(EMAIL MASTER)
            cFiltro = "CHAVE = 54";
            tbDavMontada.RowFilter = cFiltro;
            if (tbDavMontada.Count > 0)
                 sRemetente = tbDavMontada[0].Row["Dados"].ToString();
            // Key 54 gives the sender name. A blank value falls back to the company name.
            if (sRemetente.Trim() == "")
                sRemetente = DadosEmpresaLogada.NEmpr;



            // The plain-text body names the company by NEmpr, Fant and CGC, separated by " - ".
            var sCorpo = "Este email foi enviado com conteúdo em anexo." + "\r\n" + "Por : " + DadosEmpresaLogada.NEmpr + " - " + DadosEmpresaLogada.Fant + " - " + DadosEmpresaLogada.CGC + "\r\n" + "Favor Conferir o(s) anexo(s) e confirmar o recebimento para que o mesmo sirva de protocolo para esta conversa.";

            string vTemporario = System.IO.Path.GetTempPath();

         // Builds a temp-folder path from the document and extension. For example, Documento "123"
         // with ".pdf" gives <temp>\123.pdf.
         string vLocalCEST = vTemporario + Documento + extencao;

            // A null attachment list becomes an empty one, so the Items loop below can run.
            if (oListaArquivosAnexo == null)
                        oListaArquivosAnexo = new ToolStripComboBox();

           
                SmtpClient objCDO = new SmtpClient();
                System.Net.Mail.MailMessage message = new System.Net.Mail.MailMessage();

                try
                {
                    functionReturnValue = false;

                    // The client is set to a fixed account, host and port 587 with SSL. The From
                    // address below is that same account.
                    objCDO.UseDefaultCredentials = false;
                    objCDO.Credentials = new NetworkCredential("pedidos@empresa.example", "<SENHA_SMTP>");
                    objCDO.Port = 587;
                    objCDO.EnableSsl = true;
                    objCDO.Host = "smtp.hostinger.com.br";

                    message = new System.Net.Mail.MailMessage();

                    message.From = new MailAddress("pedidos@empresa.example");

                    string cPath = "";
                    // Each item's ToString is added as a recipient. A malformed address throws,
                    // the catch below handles it, and the method returns false.
                    for (int mi = 0; mi <= oListaEmailsdestino.Items.Count - 1; mi++)
                        {
                            message.To.Add(oListaEmailsdestino.Items[mi].ToString());
                        }
                        
                message.Subject = "Email enviado por : " + DadosEmpresaLogada.NEmpr + " - " + DadosEmpresaLogada.CGC;

                    message.IsBodyHtml = false;
                    message.Body = sCorpo;

               Attachment oSSuperAnexo = null;
                        // Each item is opened as an Attachment from its file path. After the loop,
                        // cPath and oSSuperAnexo refer to the last item.
                        for (int mi = 0; mi <= oListaArquivosAnexo.Items.Count - 1; mi++)
                        {

                            oSSuperAnexo = new Attachment(oListaArquivosAnexo.Items[mi].ToString());

                           cPath = oListaArquivosAnexo.Items[mi].ToString();

                             message.Attachments.Add(oSSuperAnexo);
                        }

                    // Only the last attachment gets dates, taken from its file's creation,
                    // last-write and last-access times.
                    var oMyAttch = oSSuperAnexo.ContentDisposition;
                           
                             oMyAttch.CreationDate = System.IO.File.GetCreationTime(cPath);
                             oMyAttch.ModificationDate = System.IO.File.GetLastWriteTime(cPath);
                             oMyAttch.ReadDate = System.IO.File.GetLastAccessTime(cPath);

                            objCDO.Send(message);

                            functionReturnValue = true;
      
                }
                catch (Exception ex)
                {
                    // Shows an error dialog with the exception message. functionReturnValue stays
                    // false, so no success dialog follows.
                    frmModalGlobal = new MetroMessageBox("Erro ao processar o email.", ex.Message, 2);


                    frmModalGlobal.ShowDialog();
                }
        
                finally
                {
                    // Runs after both the success and the error path. The success dialog needs
                    // both the flag and a completed send.
                    if (mostrarmensagem && functionReturnValue)
                    {
                        frmModalGlobal = new MetroMessageBox("Tudo parece estar OK.", "Seu email parece ter sido enviado com Sucesso.");

                        frmModalGlobal.ShowDialog();
                    }

                }

            return functionReturnValue;
        }


        /// <summary>
        /// Builds an HTML page with Documento, EnviadoPor, IDDocumento and mensagem, each in its
        /// own monospace paragraph. EnviadoPor and mensagem pass through
        /// ExtencaoSolar.PreparaStringNFe with true; Documento and IDDocumento are inserted as
        /// given. A non-blank TagQRCode adds a trimmed "Consulte em" line, and a blank one adds
        /// nothing. A fixed footer with a logo image and contact line closes the page.
        /// </summary>
        public string HtmlEmail(string Documento = "", string EnviadoPor = "", string IDDocumento = "", string mensagem = "", string TagQRCode = "")
        {
            string Html = "";
            Html = "<!doctype html>" +
            "<html>" +
            "<head>" + "<title>HTML Editor - Full Version</title>" + "</head>" + "<body>" +
            "<hr/>" +
            "<p><span style=\"font-family:courier new,courier,monospace;\">Documento &nbsp; :" + Documento + "</span></p>" + "<p><span style=\"font-family:courier new,courier,monospace;\">Enviado por :" + ExtencaoSolar.PreparaStringNFe(EnviadoPor, true) + "</span></p>" +
            "<p><span style=\"font-family:courier new,courier,monospace;\">Conte&uacute;do &nbsp;  &nbsp;:" + IDDocumento + "</span></p>" +
            "<p><span style=\"font-family:courier new,courier,monospace;\">Mensagem  &nbsp;  &nbsp;:" + ExtencaoSolar.PreparaStringNFe(mensagem, true) + "</span></p>" +
            "<p><span style=\"font-family:courier new,courier,monospace;\"></span>" + (TagQRCode.Trim() != "" ? "</span></p>" + "<p><span style=\"font-family:courier new,courier,monospace;\">Consulte em  &nbsp;:" + TagQRCode.Trim() + "</span></p>" + "<p><span style=\"font-family:courier new,courier,monospace;\"></span>" : "") + "</p>" +
            "<hr/>" + 


            "<h1><img alt=\"\" src=\"https://www.softwarehouse.example/images/logopng12x40.png\" style=\"width: 148px; height: 35px;\" /></h1>" +
            "<p><em style=\"color: rgb(34, 34, 34); font-family: arial, sans-serif; font-size: 12.8px; background-color: rgb(255, 255, 255);\"><span style=\"text-decoration-line: underline;\"><span class=\"m_584542672123390054il\">Email Gerado por - Exemplo</span>&nbsp;Desenvolvimento de Programas&nbsp;</span></em><span class=\"m_584542672123390054il\" style=\"color: rgb(34, 34, 34); font-family: arial, sans-serif; font-size: 12.8px; background-color: rgb(255, 255, 255);\">Fone 00-0000-0000 / 00-0 0000-0000 -&nbsp;<a data-mt-detrack-inspected=\"true\" href=\"mailto:contato@softwarehouse.example\" style=\"color: rgb(17, 85, 204);\" target=\"_blank\">contato@softwarehouse.<wbr />example</a></span></p>" +
            
            
            "<hr/>" + "<p>&nbsp;</p>" +
            "</body>" + "</html>";
            return Html;

        }

    }
}
