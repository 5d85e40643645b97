using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.IO;
using RFDCripto;
using System.Data;
using System.Data.OleDb;
using Microsoft.Office.Interop;
using Microsoft.Office.Interop.Outlook;
using System.Net.Mail;
using System.Net;

namespace RFDRobo
{
	public partial class EmailOutlookXML
	{
		private object ConnectionStringMYGASGER;

		private string IDServidorAPP;

		private string DestinoEnvioModo;

		public EmailOutlookXML ()
		{
			this.ConnectionStringMYGASGER = "";
			this.IDServidorAPP = "";
			this.DestinoEnvioModo = "";
		}

		private void GravaLogOperacao (string Mensagem)
		{
			string nomeArquivo = "LogOperacao_" + Strings.Format (DateAndTime.Now, "yyyyMMdd") + ".TXT";
			string pastaLog = System.AppDomain.CurrentDomain.BaseDirectory + "LogOperacao";
			if (!System.IO.Directory.Exists (pastaLog)) {
				System.IO.Directory.CreateDirectory (pastaLog);
			}
			string linha = Strings.Format (DateAndTime.Now, "dd/MM/yyyy HH:mm:ss") + " -> " + Mensagem + "\r\n";
			try {
				System.IO.File.AppendAllText (pastaLog + "\\" + nomeArquivo, linha);
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
                ProjectData.ClearProjectError ();
                return;
			}
		}

		private bool EnviaEmail (string UniqueID, string EmailTo, string emailCC, string Subject, string Msg)
		{
			bool result = true;
			System.Net.Mail.MailMessage mailMessage = new System.Net.Mail.MailMessage ();
			if (Operators.CompareString (EmailTo.Trim (), "", false) != 0) {
				string[] destinatarios = EmailTo.Trim ().Split (new char[] {
					';'
				});
				for (int i = 0; i <= Information.UBound (destinatarios, 1); i++) {
					if (Operators.CompareString (destinatarios [i].Trim (), "", false) != 0) {
						bool jaIncluido = false;
						for (int j = 0; j <= checked (mailMessage.To.Count - 1); j++) {
							if (Operators.CompareString (mailMessage.To [j].Address.Trim ().ToUpper (), destinatarios [i].Trim ().ToUpper (), false) == 0) {
								jaIncluido = true;
								break;
							}
						}
						if (!jaIncluido) {
							mailMessage.To.Add (new System.Net.Mail.MailAddress (destinatarios [i]));
						}
					}
				}
			}
			if (!Information.IsNothing (emailCC) & Operators.CompareString (emailCC, System.String.Empty, false) != 0) {
				string[] copias = emailCC.Trim ().Split (new char[] {
					';'
				});
				for (int k = 0; k <= Information.UBound (copias, 1); k++) {
					if (Operators.CompareString (copias [k].Trim (), "", false) != 0) {
						bool jaIncluido = false;
						for (int l = 0; l <= checked (mailMessage.CC.Count - 1); l++) {
							if (Operators.CompareString (mailMessage.CC [l].Address.Trim ().ToUpper (), copias [k].Trim ().ToUpper (), false) == 0) {
								jaIncluido = true;
								break;
							}
						}
						if (!jaIncluido) {
							mailMessage.CC.Add (new System.Net.Mail.MailAddress (copias [k]));
						}
					}
				}
			}
			mailMessage.From = new System.Net.Mail.MailAddress ("monitor@mailhost.example");
			mailMessage.Subject = Subject;
			mailMessage.Body = Msg;
			mailMessage.IsBodyHtml = false;
			mailMessage.Priority = System.Net.Mail.MailPriority.Normal;
			string host = "smtp.mailhost.example";
			int porta = 587;
			System.Net.Mail.SmtpClient smtpClient = new System.Net.Mail.SmtpClient (host, porta);
			try {
				string usuario = "monitor@mailhost.example";
				string senha = "<SMTP_PASSWORD>";
				smtpClient.Credentials = new System.Net.NetworkCredential (usuario, senha);
				smtpClient.EnableSsl = false;
				smtpClient.Port = porta;
				smtpClient.Send (mailMessage);
				this.GravaLogOperacao (string.Concat (new string[] {
					"Email Enviado com Sucesso - UniqueID: ",
					UniqueID,
					" - Para : ",
					EmailTo
				}));
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
				result = false;
				this.GravaLogOperacao (string.Concat (new string[] {
					"Falha ao Enviar Email - UniqueID: ",
					UniqueID,
					" - Para : ",
					EmailTo,
					" Erro - ",
					ex.Message
				}));
                ProjectData.ClearProjectError ();
                return result;
			} finally {
				mailMessage = null;
				smtpClient = null;
			}
			return result;
		}

		private bool VerificaArquivoXMLQualificado (string Arquivo, ref string msgErroQualificacao)
		{
			System.Data.DataSet dataSet;
			bool result = false;
			dataSet = new System.Data.DataSet ();
			try {
				System.Xml.XmlReaderSettings xmlReaderSettings = new System.Xml.XmlReaderSettings ();
				xmlReaderSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit;
				xmlReaderSettings.XmlResolver = null;
				using (System.Xml.XmlReader xmlReader = System.Xml.XmlReader.Create (Arquivo, xmlReaderSettings)) {
					dataSet.ReadXml (xmlReader, System.Data.XmlReadMode.Auto);
				}
				if (dataSet.Tables.Count == 0) {
					throw new System.Exception ("Erro Na Identificação do Tipo de XML Lido");
				}
				if (Operators.CompareString (dataSet.Namespace.ToUpper (), "http://www.portalfiscal.inf.br/nfe".ToUpper (), false) == 0) {
					result = true;
				} else {
					if (Operators.CompareString (dataSet.Namespace.ToUpper (), "http://www.portalfiscal.inf.br/cte".ToUpper (), false) == 0) {
						result = true;
					} else {
						if (Operators.CompareString (dataSet.DataSetName.ToUpper (), "CFE".ToUpper (), false) == 0) {
							result = true;
						}
					}
				}
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
				msgErroQualificacao = ex.Message.Trim ();
                ProjectData.ClearProjectError ();
                return result;
			} finally {
				dataSet = null;
			}
			return result;
		}

		private bool GravarLogTrafegoEmailRobo (string ServidorTelveza, string Centralizador, string Identificacao, string EmailDestino, string EmailOrigem, string Anexo, string Mensagem)
		{
			System.Data.OleDb.OleDbCommand oleDbCommand;
			System.Data.OleDb.OleDbConnection oleDbConnection = null;
			bool result = false;
			string sql = "";
			try {
				// Made here, where a failure is caught: without OLE DB (Mono) the constructor already throws.
				oleDbConnection = new System.Data.OleDb.OleDbConnection ();
				oleDbCommand = new System.Data.OleDb.OleDbCommand ();
				oleDbConnection.ConnectionString = TORROREXFuncoes.TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER (ServidorTelveza, "RFDRobo", "N");
				oleDbCommand.Connection = oleDbConnection;
				if (oleDbConnection.State == System.Data.ConnectionState.Closed) {
					oleDbConnection.Open ();
				}
				sql = "insert RFDCaixaEntradaLogTrafegoEmailRobo (";
				sql += "Centralizador,";
				sql += "Identificacao,";
				sql += "EmailDestino,";
				sql += "DataHoraRecepcao,";
				sql += "EmailOrigem,";
				sql += "Anexo,";
				sql += "Mensagem";
				sql += ") values (";
				sql += "?,?,?,?,?,?,?)";
				oleDbCommand.Parameters.AddWithValue ("@Centralizador", Centralizador ?? "");
				oleDbCommand.Parameters.AddWithValue ("@Identificacao", Identificacao ?? "");
				oleDbCommand.Parameters.AddWithValue ("@EmailDestino", EmailDestino ?? "");
				oleDbCommand.Parameters.AddWithValue ("@DataHoraRecepcao", Strings.Format (DateAndTime.Now, "yyyy/MM/dd HH:mm:ss"));
				oleDbCommand.Parameters.AddWithValue ("@EmailOrigem", EmailOrigem ?? "");
				oleDbCommand.Parameters.AddWithValue ("@Anexo", Anexo ?? "");
				oleDbCommand.Parameters.AddWithValue ("@Mensagem", Mensagem ?? "");
				oleDbCommand.CommandText = sql;
				oleDbCommand.ExecuteNonQuery ();
				result = true;
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
				this.GravaLogOperacao (string.Concat (new string[] {
					"Erro ao Gravar LogTrafegoEmailRobo - SQL: ",
					sql,
					" Erro: ",
					ex.Message
				}));
				ProjectData.ClearProjectError ();
			} finally {
				if (oleDbConnection != null && oleDbConnection.State == System.Data.ConnectionState.Open) {
					oleDbConnection.Close ();
				}
			}
			return result;
		}
	}
}
