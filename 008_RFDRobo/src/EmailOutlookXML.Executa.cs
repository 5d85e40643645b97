namespace RFDRobo
{
	// The robot's round over the XML mails (RFD.INI [POP] XML=S): the mails of Outlook's inbox bring
	// the XMLs of NF-e, CT-e and CF-e SAT, loose or in archives. Each XML that qualifies goes to the
	// folder [POP] PathSalvarAnexos (the XML inbox that JalroTo sends on); an archive is unpacked
	// there by WinRAR (UnRar); the rest is refused and the sender told. Every attachment is written to
	// the log of the e-mail traffic; a mail read goes to Outlook's deleted items.
	public partial class EmailOutlookXML
	{
		public void Executa (string ServidorTelveza, string DestinoEnvioModo)
		{
			string ArquivoIni = System.AppDomain.CurrentDomain.BaseDirectory + "RFD.INI";
			this.ConnectionStringMYGASGER = TORROREXFuncoes.TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER (ServidorTelveza, "RFDRobo", "N");
			this.IDServidorAPP = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "POP", "IDServidorAPP", "").Trim ();
			this.DestinoEnvioModo = DestinoEnvioModo;
			string Centralizador = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "RFDMONITORSERVICES", "Centralizador", "").Trim ();
			string Identificacao = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "RFDMONITORSERVICES", "Identificacao", "").Trim ();
			string PathSalvarAnexos = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "POP", "PathSalvarAnexos", "").Trim ();
			string PathTemp = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "POP", "txtPathTemp", "").Trim ();
			int LimitePorRodada = (int)Microsoft.VisualBasic.Conversion.Val (TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "POP", "LimitePorRodada", "30"));
			if (PathSalvarAnexos.Length == 0) {
				this.GravaLogOperacao ("EmailOutlookXML - Pasta Para Salvar os Anexos ([POP] PathSalvarAnexos) Não Configurada no " + ArquivoIni);
				return;
			}
			if (PathTemp.Length == 0) {
				PathTemp = PathSalvarAnexos;
			}
			System.IO.Directory.CreateDirectory (PathSalvarAnexos);
			System.IO.Directory.CreateDirectory (PathTemp);

			Microsoft.Office.Interop.Outlook.Application Outlook = new Microsoft.Office.Interop.Outlook.Application ();
			Microsoft.Office.Interop.Outlook.NameSpace MAPI = Outlook.GetNamespace ("MAPI");
			MAPI.Logon ();
			try {
				Microsoft.Office.Interop.Outlook.Items Itens = MAPI.GetDefaultFolder (Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderInbox).Items;
				// The mails of this round are taken first: each one read leaves the inbox.
				System.Collections.Generic.List<Microsoft.Office.Interop.Outlook.MailItem> Emails = new System.Collections.Generic.List<Microsoft.Office.Interop.Outlook.MailItem> ();
				for (int i = 1; i <= Itens.Count && Emails.Count < LimitePorRodada; i++) {
					Microsoft.Office.Interop.Outlook.MailItem Email = Itens [i] as Microsoft.Office.Interop.Outlook.MailItem;
					if (Email != null) {
						Emails.Add (Email);
					}
				}
				this.GravaLogOperacao ("EmailOutlookXML - IDServidorAPP: " + this.IDServidorAPP + " - Emails na Caixa de Entrada: " + Itens.Count.ToString () + " - Lidos Nesta Rodada: " + Emails.Count.ToString ());
				foreach (Microsoft.Office.Interop.Outlook.MailItem Email in Emails) {
					this.LeEmail (Email, ServidorTelveza, Centralizador, Identificacao, PathSalvarAnexos, PathTemp);
				}
			} finally {
				MAPI.Logoff ();
			}
		}

		private void LeEmail (Microsoft.Office.Interop.Outlook.MailItem Email, string ServidorTelveza, string Centralizador, string Identificacao, string PathSalvarAnexos, string PathTemp)
		{
			string UniqueID = Email.EntryID;
			string EmailOrigem = Email.SenderEmailAddress ?? "";
			string EmailDestino = Email.To ?? "";
			string Recusados = "";
			if (Email.Attachments.Count == 0) {
				this.GravaLogOperacao ("EmailOutlookXML - UniqueID: " + UniqueID + " - De: " + EmailOrigem + " - Email Sem Anexos");
			}
			for (int i = 1; i <= Email.Attachments.Count; i++) {
				Microsoft.Office.Interop.Outlook.Attachment Anexo = Email.Attachments [i];
				string Nome = System.IO.Path.GetFileName (Anexo.FileName);
				string Extensao = System.IO.Path.GetExtension (Nome).ToUpper ();
				string ArquivoTemp = System.IO.Path.Combine (PathTemp, Nome);
				string Mensagem;
				bool Recusado = false;
				try {
					if (Extensao == ".XML") {
						Anexo.SaveAsFile (ArquivoTemp);
						string msgErroQualificacao = "";
						if (this.VerificaArquivoXMLQualificado (ArquivoTemp, ref msgErroQualificacao)) {
							string Destino = System.IO.Path.Combine (PathSalvarAnexos, Nome);
							if (!string.Equals (System.IO.Path.GetFullPath (ArquivoTemp), System.IO.Path.GetFullPath (Destino), System.StringComparison.OrdinalIgnoreCase)) {
								System.IO.File.Copy (ArquivoTemp, Destino, true);
								System.IO.File.Delete (ArquivoTemp);
							}
							Mensagem = "XML Recebido";
						} else {
							System.IO.File.Delete (ArquivoTemp);
							Mensagem = "XML Recusado: Não é XML de NF-e, CT-e ou CF-e SAT" + (msgErroQualificacao.Length == 0 ? "" : " - " + msgErroQualificacao);
							Recusado = true;
						}
					} else if (Extensao == ".ZIP" || Extensao == ".RAR") {
						Anexo.SaveAsFile (ArquivoTemp);
						string Arguments = "";
						string WorkingDiretorio = "";
						new UnRar ().ExtractUnRar (PathSalvarAnexos, ArquivoTemp, ref Arguments, ref WorkingDiretorio);
						Mensagem = "Arquivo Compactado Enviado Para Descompactar em " + PathSalvarAnexos + " - Argumentos: " + Arguments;
					} else {
						Mensagem = "Anexo Recusado: Somente Arquivos XML, ZIP ou RAR";
						Recusado = true;
					}
				} catch (System.Exception ex) {
					Mensagem = "Erro na Leitura do Anexo: " + ex.Message.Trim ();
					Recusado = true;
				}
				if (Recusado) {
					Recusados += Nome + " - " + Mensagem + "\r\n";
				}
				this.GravaLogOperacao ("EmailOutlookXML - UniqueID: " + UniqueID + " - De: " + EmailOrigem + " - Anexo: " + Nome + " - " + Mensagem);
				this.GravarLogTrafegoEmailRobo (ServidorTelveza, Centralizador, Identificacao, EmailDestino, EmailOrigem, Nome, Mensagem);
			}
			if (Recusados.Length != 0 && EmailOrigem.Trim ().Length != 0) {
				this.EnviaEmail (UniqueID, EmailOrigem, "", "Anexos Não Recebidos pelo Robô de XML", "Os Anexos Abaixo, Enviados para " + EmailDestino + ", Não Foram Recebidos:\r\n\r\n" + Recusados);
			}
			Email.Delete ();
		}
	}
}
