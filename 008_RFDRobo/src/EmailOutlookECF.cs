namespace RFDRobo
{
	// The robot's round over the ECF mails (RFD.INI [POP] ECF=S): the files of the fiscal printers
	// (ECF) and of the NF mod. 1 come as attachments of the mails of Outlook's inbox, loose or in
	// archives. Each file whose name passes the installation's filter ([RFDMONITORSERVICES]
	// searchPatterPadrao) goes to the ECF inbox [RFDMONITORSERVICES] PathCaixaEntrada, which JalroTo
	// checks and sends on; an archive is unpacked there by WinRAR (UnRar). A mail read goes to
	// Outlook's deleted items.
	public class EmailOutlookECF
	{
		private string ServidorTelveza = "";

		public void Executa (string ServidorTelveza)
		{
			string ArquivoIni = System.AppDomain.CurrentDomain.BaseDirectory + "RFD.INI";
			this.ServidorTelveza = ServidorTelveza;
			string PathCaixaEntrada = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "RFDMONITORSERVICES", "PathCaixaEntrada", "").Trim ();
			int LimitePorRodada = (int)Microsoft.VisualBasic.Conversion.Val (TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead (ArquivoIni, "POP", "LimitePorRodada", "30"));
			if (PathCaixaEntrada.Length == 0) {
				this.GravaLogOperacao ("EmailOutlookECF - Caixa de Entrada dos ECF ([RFDMONITORSERVICES] PathCaixaEntrada) Não Configurada no " + ArquivoIni);
				return;
			}
			System.IO.Directory.CreateDirectory (PathCaixaEntrada);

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
				this.GravaLogOperacao ("EmailOutlookECF - Servidor: " + this.ServidorTelveza + " - Emails na Caixa de Entrada: " + Itens.Count.ToString () + " - Lidos Nesta Rodada: " + Emails.Count.ToString ());
				foreach (Microsoft.Office.Interop.Outlook.MailItem Email in Emails) {
					this.LeEmail (Email, PathCaixaEntrada);
				}
			} finally {
				MAPI.Logoff ();
			}
		}

		private void LeEmail (Microsoft.Office.Interop.Outlook.MailItem Email, string PathCaixaEntrada)
		{
			for (int i = 1; i <= Email.Attachments.Count; i++) {
				Microsoft.Office.Interop.Outlook.Attachment Anexo = Email.Attachments [i];
				string Nome = System.IO.Path.GetFileName (Anexo.FileName);
				string Extensao = System.IO.Path.GetExtension (Nome).ToUpper ();
				string Mensagem;
				try {
					if (Extensao == ".ZIP" || Extensao == ".RAR") {
						string PathTemp = System.IO.Path.Combine (System.IO.Path.GetTempPath (), "RFDRobo");
						System.IO.Directory.CreateDirectory (PathTemp);
						string ArquivoTemp = System.IO.Path.Combine (PathTemp, Nome);
						Anexo.SaveAsFile (ArquivoTemp);
						string Arguments = "";
						string WorkingDiretorio = "";
						new UnRar ().ExtractUnRar (PathCaixaEntrada, ArquivoTemp, ref Arguments, ref WorkingDiretorio);
						Mensagem = "Arquivo Compactado Enviado Para Descompactar em " + PathCaixaEntrada + " - Argumentos: " + Arguments;
					} else if (TORROREXFuncoes.TORROREXMonitorFuncoes.ArquivoPassouNoFiltro (Nome)) {
						Anexo.SaveAsFile (System.IO.Path.Combine (PathCaixaEntrada, Nome));
						Mensagem = "Arquivo Recebido";
					} else {
						Mensagem = "Anexo Recusado pelo Filtro da Instalação";
					}
				} catch (System.Exception ex) {
					Mensagem = "Erro na Leitura do Anexo: " + ex.Message.Trim ();
				}
				this.GravaLogOperacao ("EmailOutlookECF - UniqueID: " + Email.EntryID + " - De: " + (Email.SenderEmailAddress ?? "") + " - Anexo: " + Nome + " - " + Mensagem);
			}
			Email.Delete ();
		}

		private void GravaLogOperacao (string Mensagem)
		{
			string Pasta = System.AppDomain.CurrentDomain.BaseDirectory + "LogOperacao";
			System.IO.Directory.CreateDirectory (Pasta);
			try {
				System.IO.File.AppendAllText (System.IO.Path.Combine (Pasta, "LogOperacao_" + Microsoft.VisualBasic.Strings.Format (Microsoft.VisualBasic.DateAndTime.Now, "yyyyMMdd") + ".TXT"),
					Microsoft.VisualBasic.Strings.Format (Microsoft.VisualBasic.DateAndTime.Now, "dd/MM/yyyy HH:mm:ss") + " -> " + Mensagem + "\r\n");
			} catch (System.Exception) {
			}
		}
	}
}
