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
			string text = "LogOperacao_" + Strings.Format (DateAndTime.Now, "yyyyMMdd") + ".TXT";
			string text2;
			string text3 = System.AppDomain.CurrentDomain.BaseDirectory + "LogOperacao";
			if (!System.IO.Directory.Exists (text3)) {
				System.IO.Directory.CreateDirectory (text3);
			}
			text2 = Strings.Format (DateAndTime.Now, "dd/MM/yyyy HH:mm:ss") + " -> " + Mensagem + "\r\n";
			try {
				System.IO.File.AppendAllText (text3 + "\\" + text, text2);
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
				string text4;
				System.Exception ex2 = ex;
				text4 = ex2.Message;
                ProjectData.ClearProjectError ();
                return;
			}
		}

		private bool EnviaEmail (string UniqueID, string EmailTo, string emailCC, string Subject, string Msg)
		{
			bool result = true;
			System.Net.Mail.MailMessage mailMessage = new System.Net.Mail.MailMessage ();
			bool flag;
			if (Operators.CompareString (EmailTo.Trim (), "", false) != 0) {
				string[] array = EmailTo.Trim ().Split (new char[] {
					';'
				});
				int num = 0;
				int num2 = Information.UBound (array, 1);
				int i;
				for (i = num; i <= num2; i++) {
					flag = (Operators.CompareString (array [i].Trim (), "", false) != 0);
					if (flag) {
						bool flag2 = false;
						int num3 = 0;
						int num4 = checked (mailMessage.To.Count - 1);
						int j;
						for (j = num3; j <= num4; j++) {
							flag = (Operators.CompareString (mailMessage.To [j].Address.Trim ().ToUpper (), array [i].Trim ().ToUpper (), false) == 0);
							if (flag) {
								flag2 = true;
								break;
							}
						}
						flag = !flag2;
						if (flag) {
							mailMessage.To.Add (new System.Net.Mail.MailAddress (array [i]));
						}
					}
				}
			}
			flag = (!Information.IsNothing (emailCC) & Operators.CompareString (emailCC, System.String.Empty, false) != 0);
			if (flag) {
				string[] array2 = emailCC.Trim ().Split (new char[] {
					';'
				});
				int num5 = 0;
				int num6 = Information.UBound (array2, 1);
				int k;
				for (k = num5; k <= num6; k++) {
					flag = (Operators.CompareString (array2 [k].Trim (), "", false) != 0);
					if (flag) {
						bool flag3 = false;
						int num7 = 0;
						int num8 = checked (mailMessage.CC.Count - 1);
						int l;
						for (l = num7; l <= num8; l++) {
							flag = (Operators.CompareString (mailMessage.CC [l].Address.Trim ().ToUpper (), array2 [k].Trim ().ToUpper (), false) == 0);
							if (flag) {
								flag3 = true;
								break;
							}
						}
						flag = !flag3;
						if (flag) {
							mailMessage.CC.Add (new System.Net.Mail.MailAddress (array2 [k]));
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
			int num9 = 587;
			System.Net.Mail.SmtpClient smtpClient = new System.Net.Mail.SmtpClient (host, num9);
			try {
				string text = "monitor@mailhost.example";
				string text2 = "<SMTP_PASSWORD>";
				smtpClient.Credentials = new System.Net.NetworkCredential (text, text2);
				smtpClient.EnableSsl = false;
				smtpClient.Port = num9;
				smtpClient.Send (mailMessage);
				this.GravaLogOperacao (string.Concat (new string[] {
					"Email Enviado com Sucesso - UniqueID: ",
					UniqueID,
					" - Para : ",
					EmailTo
				}));
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
				System.Exception ex2 = ex;
				result = false;
				this.GravaLogOperacao (string.Concat (new string[] {
					"Falha ao Enviar Email - UniqueID: ",
					UniqueID,
					" - Para : ",
					EmailTo,
					" Erro - ",
					ex2.Message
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
			bool flag;
			try {
				System.Xml.XmlReaderSettings xmlReaderSettings = new System.Xml.XmlReaderSettings ();
				xmlReaderSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit;
				xmlReaderSettings.XmlResolver = null;
				using (System.Xml.XmlReader xmlReader = System.Xml.XmlReader.Create (Arquivo, xmlReaderSettings)) {
					dataSet.ReadXml (xmlReader, System.Data.XmlReadMode.Auto);
				}
				flag = (dataSet.Tables.Count == 0);
				if (flag) {
					throw new System.Exception ("Erro Na Identificação do Tipo de XML Lido");
				}
				flag = (Operators.CompareString (dataSet.Namespace.ToUpper (), "http://www.portalfiscal.inf.br/nfe".ToUpper (), false) == 0);
				if (flag) {
					result = true;
				} else {
					flag = (Operators.CompareString (dataSet.Namespace.ToUpper (), "http://www.portalfiscal.inf.br/cte".ToUpper (), false) == 0);
					if (flag) {
						result = true;
					} else {
						flag = (Operators.CompareString (dataSet.DataSetName.ToUpper (), "CFE".ToUpper (), false) == 0);
						if (flag) {
							result = true;
						}
					}
				}
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
				System.Exception ex2 = ex;
				msgErroQualificacao = ex2.Message.Trim ();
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
			string text = "";
			bool flag;
			try {
				// Made here, where a failure is caught: without OLE DB (Mono) the constructor already throws.
				oleDbConnection = new System.Data.OleDb.OleDbConnection ();
				oleDbCommand = new System.Data.OleDb.OleDbCommand ();
				oleDbConnection.ConnectionString = TORROREXFuncoes.TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER (ServidorTelveza, "RFDRobo", "N");
				oleDbCommand.Connection = oleDbConnection;
				flag = (oleDbConnection.State == System.Data.ConnectionState.Closed);
				if (flag) {
					oleDbConnection.Open ();
				}
				text = "insert RFDCaixaEntradaLogTrafegoEmailRobo (";
				text += "Centralizador,";
				text += "Identificacao,";
				text += "EmailDestino,";
				text += "DataHoraRecepcao,";
				text += "EmailOrigem,";
				text += "Anexo,";
				text += "Mensagem";
				text += ") values (";
				text += "?,?,?,?,?,?,?)";
				oleDbCommand.Parameters.AddWithValue ("@Centralizador", Centralizador ?? "");
				oleDbCommand.Parameters.AddWithValue ("@Identificacao", Identificacao ?? "");
				oleDbCommand.Parameters.AddWithValue ("@EmailDestino", EmailDestino ?? "");
				oleDbCommand.Parameters.AddWithValue ("@DataHoraRecepcao", Strings.Format (DateAndTime.Now, "yyyy/MM/dd HH:mm:ss"));
				oleDbCommand.Parameters.AddWithValue ("@EmailOrigem", EmailOrigem ?? "");
				oleDbCommand.Parameters.AddWithValue ("@Anexo", Anexo ?? "");
				oleDbCommand.Parameters.AddWithValue ("@Mensagem", Mensagem ?? "");
				oleDbCommand.CommandText = text;
				oleDbCommand.ExecuteNonQuery ();
				result = true;
			} catch (System.Exception ex) {
				ProjectData.SetProjectError (ex);
				System.Exception ex2 = ex;
				this.GravaLogOperacao (string.Concat (new string[] {
					"Erro ao Gravar LogTrafegoEmailRobo - SQL: ",
					text,
					" Erro: ",
					ex2.Message
				}));
				ProjectData.ClearProjectError ();
			} finally {
				flag = (oleDbConnection != null && oleDbConnection.State == System.Data.ConnectionState.Open);
				if (flag) {
					oleDbConnection.Close ();
				}
			}
			return result;
		}
	}
}
