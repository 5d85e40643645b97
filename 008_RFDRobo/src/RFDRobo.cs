namespace RFDRobo
{
    using Microsoft.Win32;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.OleDb;
    using System.Diagnostics;
    using System.IO;
    using System.Net;
    using System.Runtime.CompilerServices;
    using System.Text;
    using System.Threading;

    [StandardModule]
    internal sealed class RFDRobo
    {
        private static object aspas(string Texto)
        {
            if (Texto == null) Texto = "";
            return ("'" + Microsoft.VisualBasic.Strings.Replace(Texto, "'", "''", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary) + "'");
        }

        [STAThread]
        public static void Main()
        {
            Console.WriteLine("\r\nRFDMonitor - RFDRobo Iniciado e em Andamento ...");
            string ArquivoLogOperacao = ("LogOperacao_" + Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.DateAndTime.Now, "yyyyMMdd") + ".txt");
            OleDbCommand command = null;
            string providerDatabase = "";
            string DataUltimaAtualizacaoDiaria;
            OleDbConnection myCon = null;
            string DestinoEnvioModo = "";
            string IDServidor = "";
            string flagInstalaXML;
            string flagInstalaECF;
            string DataHoraUltimoLoginStr = "";
            string MensagemAtualizacaoDiaria = "";
            string BaseDir = AppDomain.CurrentDomain.BaseDirectory;
            string ArquivoIni = (AppDomain.CurrentDomain.BaseDirectory + @"RFD.INI");
            if (!File.Exists(ArquivoIni))
            {
                GravaLogOperacao("RFDRobo - Arquivo INI " + ArquivoIni + " Não Localizado.", ArquivoLogOperacao);
            }
            else
            {
                GravaLogOperacao("Identificando Processos do JalroTo em Execução  ...", ArquivoLogOperacao);
                Console.WriteLine("\r\nIdentificando Processos do JalroTo em Execução  ...");
                int qtdeInstancias = 0;
                foreach (Process process in Process.GetProcesses())
                {
                    try
                    {
                        if (Operators.CompareString(process.ProcessName.ToUpper().Trim(), "JALROTO", false) == 0)
                        {
                            qtdeInstancias++;
                        }
                    }
                    catch (InvalidOperationException)
                    {
                    }
                }
                GravaLogOperacao("Qtde de Intâncias do JalroTo.exe encontrado processando foi de: " + Conversions.ToString(qtdeInstancias), ArquivoLogOperacao);
                if (qtdeInstancias > 1)
                {
                    GravaLogOperacao("Execução Interrompida pois foram encontradas " + Conversions.ToString(qtdeInstancias) + " de Intancias do JalroTo.exe", ArquivoLogOperacao);
                }
                else
                {
                    string VersaoInstalada = Strings.Trim(TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "RFDRobo", "VersaoExecutavel", ""));
                    DataUltimaAtualizacaoDiaria = Strings.Trim(TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "RFDRobo", "DataUltimaAtualizacaoDiaria", "2014/09/30"));
                    DataHoraUltimoLoginStr = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "RFDMONITORSERVICES", "DataHoraUltimoLogin", "");
                    string ServidorBanco = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "RFDMONITORSERVICES", "ServidorTelveza", "sql.database.example");
                    flagInstalaXML = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "POP", "XML", "N");
                    flagInstalaECF = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "POP", "ECF", "N");
                    IDServidor = Strings.Trim(TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "POP", "IDServidorAPP", ""));
                    DestinoEnvioModo = TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "RFDMONITORSERVICES", "DestinoEnvioModo", "1");
                    providerDatabase = TORROREXFuncoes.TORROREXMonitorFuncoes.RetornaProviderDatabaseMYGASGER(ServidorBanco, "RFDRobo", "N");
                    try
                    {
                        GravaLogOperacao("RFDRobo - Tentando Pingar o ValdaNoMonitor com o IDServidorAPP = " + IDServidor, ArquivoLogOperacao);
                        TORROREXFuncoes.TORROREXMonitorFuncoes.AtualizaValdaNoMonitor(providerDatabase, IDServidor, "START", DestinoEnvioModo);
                        GravaLogOperacao("RFDRobo - Ping do ValdaNoMonitor Concluido.", ArquivoLogOperacao);
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        GravaLogOperacao("RFDRobo - Erro ao TentarPingar o ValdaNoMonitor - Erro: " + ex.Message.Trim(), ArquivoLogOperacao);
                        ProjectData.ClearProjectError();
                    }
                    if ((Operators.CompareString(flagInstalaXML, "S", false) == 0) && (Operators.CompareString(flagInstalaECF, "S", false) == 0))
                    {
                        GravaLogOperacao("RFDRobo - Parâmetros XML e ECF incorretos.", ArquivoLogOperacao);
                    }
                    else
                    {
                        GravaLogOperacao("RFDRobo - Parâmetros XML = " + flagInstalaXML + " e ECF = " + flagInstalaECF, ArquivoLogOperacao);
                        if (Operators.CompareString(DestinoEnvioModo, "2", false) != 0)
                        {
                            string VersaoAtual = "";
                            try
                            {
                                // Made here, where a failure is caught: without OLE DB (Mono) the constructor already throws.
                                myCon = new OleDbConnection();
                                command = new OleDbCommand();
                                myCon.ConnectionString = providerDatabase;
                                if (myCon.State == ConnectionState.Closed) myCon.Open();
                                string stringSQL = "select * from BRANCO.MYGASGER.dbo.RFDParametro";
                                command.Connection = myCon;
                                command.CommandText = stringSQL;
                                OleDbDataReader reader = command.ExecuteReader();
                                if (reader.Read()) VersaoAtual = reader["VersaoRFDNet"].ToString().Trim();
                                reader.Close();
                                reader = null;
                            }
                            catch (Exception ex)
                            {
                                ProjectData.SetProjectError(ex);
                                GravaLogOperacao("RFDRobo - Erro ao Acessar Servidor Para Verificar a Versão: " + ex.Message.Trim(), ArquivoLogOperacao);
                                ProjectData.ClearProjectError();
                            }
                            finally
                            {
                                if (myCon != null && myCon.State == ConnectionState.Open) myCon.Close();
                            }
                            GravaLogOperacao("RFDRobo - Ultima DataUltimaAtualizacaoDiaria detectada: " + DataUltimaAtualizacaoDiaria, ArquivoLogOperacao);
                            bool PrecisaAtualizarVersao = false;
                            bool PrecisaAtualizacaoDiaria = false;
                            if (VersaoAtual.Trim().Length > 0 && VersaoInstalada.Trim().Length > 0)
                            {
                                if (Operators.CompareString(VersaoAtual, VersaoInstalada, false) > 0) PrecisaAtualizarVersao = true;
                            }
                            GravaLogOperacao("RFDRobo - Valor da Flag 'PrecisaAtualizarVersao': " + PrecisaAtualizarVersao.ToString(), ArquivoLogOperacao);
                            if (Operators.CompareString(Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.DateAndTime.Now, "yyyy/MM/dd"),
                                            Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(DataUltimaAtualizacaoDiaria), "yyyy/MM/dd"), false) > 0)
                            {
                                PrecisaAtualizacaoDiaria = true;
                                if (!(DataHoraUltimoLoginStr.Trim().Length == 0) &
                                    !(Operators.CompareString(DataUltimaAtualizacaoDiaria, "2014/09/30", false) == 0))
                                {
                                    if (DateTime.Compare(Conversions.ToDate(DataHoraUltimoLoginStr),
                                        Conversions.ToDate(Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(DataUltimaAtualizacaoDiaria), "yyyy/MM/dd"))) >= 0)
                                    {
                                        PrecisaAtualizacaoDiaria = false;
                                    }
                                }
                                GravaLogOperacao("RFDRobo - Valor da Flag 'PrecisaAtualizacaoDiaria': " + PrecisaAtualizacaoDiaria.ToString(), ArquivoLogOperacao);
                                if (PrecisaAtualizacaoDiaria)
                                {
                                    MensagemAtualizacaoDiaria = ("RFDRobo - Primeira Execução do Dia: " + Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.DateAndTime.Now, "yyyy/MM/dd") + " Ou Atualização Anterior Incompleta com Erro, e Será feita a Atualização Compulsoria. A Versão Instalada é: " + VersaoInstalada + " - Atualização Será Iniciada neste momento.");
                                    GravaLogOperacao(MensagemAtualizacaoDiaria, ArquivoLogOperacao);
                                }
                            }
                            if (PrecisaAtualizarVersao | PrecisaAtualizacaoDiaria)
                            {
                                string mensagem = "RFDRobo - Versao Atual é: " + VersaoAtual + " e Versão Instalada é: " + VersaoInstalada + " - Atualização Será Iniciada";
                                GravaLogOperacao(mensagem, ArquivoLogOperacao);
                                Console.WriteLine("\r\nRFDMonitor - " + mensagem);
                                string url = Strings.Trim(TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(ArquivoIni, "RFDRobo", "LinkDownloadURL", ""));
                                if (url.Trim().Length == 0)
                                {
                                    url = "https://downloads.example/download/RFDRobo/";
                                }
                                TORROREXFuncoes.TORROREXMonitorFuncoes.INIWrite(ArquivoIni, "RFDRobo", "AndamentoDownLoad", "BEGIN");
                                bool ErroDownload = false;
                                string fileName = "RFDRoboListDownload.TXT";
                                MyWebClient client = new MyWebClient();
                                try
                                {
                                    mensagem = "RFDRobo - Baixando a Lista para Download: " + url + fileName + " para " + BaseDir + fileName;
                                    GravaLogOperacao(mensagem, ArquivoLogOperacao);
                                    client.DownloadFile(url + fileName, BaseDir + fileName);
                                    Encoding encoding = Encoding.ASCII;
                                    int tentativa = 0;
                                    StreamReader readerLista = new StreamReader(BaseDir + fileName, encoding);
                                    while (!readerLista.EndOfStream)
                                    {
                                        fileName = readerLista.ReadLine();
                                        if (!DentroDaPasta(BaseDir, fileName))
                                        {
                                            GravaLogOperacao("RFDRobo - Arquivo da Lista fora da Pasta de Destino, Ignorado: " + fileName, ArquivoLogOperacao);
                                            ErroDownload = true;
                                            continue;
                                        }
                                        tentativa = 1;
                                        while (true)
                                        {
                                            mensagem = "RFDRobo - Baixando na Tentativa " + Conversions.ToString(tentativa) + ", o Arquivo: " + url + fileName + " para " + BaseDir + fileName;
                                            GravaLogOperacao(mensagem, ArquivoLogOperacao);
                                            Console.WriteLine("\r\nRFDMonitor - " + mensagem);
                                            try
                                            {
                                                client.DownloadFile(url + fileName, BaseDir + fileName);
                                                GravaLogOperacao("RFDRobo - Baixado Com Sucesso: " + BaseDir + fileName, ArquivoLogOperacao);
                                                break;
                                            }
                                            catch (Exception ex)
                                            {
                                                ProjectData.SetProjectError(ex);
                                                string MsgErroArquivo = "RFDRobo - na Tentativa " + Conversions.ToString(tentativa) + " - Erro ao Fazer o Download para o Arquivo " + BaseDir + fileName;
                                                object ObjectToLog = MsgErroArquivo;
                                                ObjectToLog = Operators.ConcatenateObject(ObjectToLog, "\r\nErro: " + ex.Message);
                                                GravaLogOperacao(Conversions.ToString(ObjectToLog), ArquivoLogOperacao);
                                                if (tentativa == 1)
                                                {
                                                    tentativa = 2;
                                                    ProjectData.ClearProjectError();
                                                    continue;
                                                }
                                                ErroDownload = true;
                                                ProjectData.ClearProjectError();
                                                break;
                                            }
                                        }
                                    }
                                    readerLista.Close();
                                }
                                catch (Exception ex)
                                {
                                    ProjectData.SetProjectError(ex);
                                    string MsgErroLista = "RFDRobo - Erro ao Baixar a Lista deDownload para o Arquivo " + BaseDir + fileName;
                                    object LogLista = MsgErroLista;
                                    LogLista = Operators.ConcatenateObject(LogLista, "\r\nErro: " + ex.Message);
                                    GravaLogOperacao(Conversions.ToString(LogLista), ArquivoLogOperacao);
                                    ErroDownload = true;
                                    ProjectData.ClearProjectError();
                                }
                                finally
                                {
                                    int segundosEspera = 5;
                                    GravaLogOperacao("RFDRobo - Aguardando Tempo de I/O em (segundos): " + segundosEspera.ToString().Trim(), ArquivoLogOperacao);
                                    Thread.Sleep(segundosEspera * 1000);
                                }
                                if (!ErroDownload) TORROREXFuncoes.TORROREXMonitorFuncoes.INIWrite(ArquivoIni, "RFDRobo", "AndamentoDownLoad", "COMMIT");
                            }
                            else
                            {
                                TORROREXFuncoes.TORROREXMonitorFuncoes.INIWrite(ArquivoIni, "RFDRobo", "AndamentoDownLoad", "COMMIT");
                            }
                        }
                        else
                        {
                            GravaLogOperacao("RFDRobo - Ignorado Verificação de Versao por Parametro DestinoEnvioModo no .INI ser igual a '2'", ArquivoLogOperacao);
                        }
                        string Programa = "";
                        try
                        {
                            if (Operators.CompareString(flagInstalaXML, "S", false) == 0)
                            {
                                Programa = "EmailOutlookXML.Executa()";
                                EmailOutlookXML EmailXML = new EmailOutlookXML();
                                EmailXML.Executa(ServidorBanco, DestinoEnvioModo);
                            }
                            else if (Operators.CompareString(flagInstalaECF, "S", false) == 0)
                            {
                                Programa = "EmailOutlookECF.Executa()";
                                EmailOutlookECF EmailECF = new EmailOutlookECF();
                                EmailECF.Executa(ServidorBanco);
                            }
                        }
                        catch (Exception ex)
                        {
                            ProjectData.SetProjectError(ex);
                            GravaLogOperacao("RFDRobo - Erro na Execução da Chamada : " + Programa + " - Erro: " + ex.Message.Trim(), ArquivoLogOperacao);
                            ProjectData.ClearProjectError();
                        }
                        try
                        {
                            Interaction.Shell(AppDomain.CurrentDomain.BaseDirectory + "JalroTo.exe", AppWinStyle.NormalNoFocus, false, -1);
                        }
                        catch (Exception ex)
                        {
                            ProjectData.SetProjectError(ex);
                            GravaLogOperacao("RFDRobo - Erro ao Robo Chamar o Programa: " + AppDomain.CurrentDomain.BaseDirectory + "JalroTo.exe - Erro: " + ex.Message.Trim(), ArquivoLogOperacao);
                            ProjectData.ClearProjectError();
                        }
                    }
                }
            }
            try
            {
                GravaLogOperacao("RFDRobo - Tentando Pingar o ValdaNoMonitor com o IDServidorAPP = " + IDServidor, ArquivoLogOperacao);
                TORROREXFuncoes.TORROREXMonitorFuncoes.AtualizaValdaNoMonitor(providerDatabase, IDServidor, "START", DestinoEnvioModo);
                GravaLogOperacao("RFDRobo - Ping do ValdaNoMonitor Concluido.", ArquivoLogOperacao);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                GravaLogOperacao("RFDRobo - Erro ao TentarPingar o ValdaNoMonitor - Erro: " + ex.Message.Trim(), ArquivoLogOperacao);
                ProjectData.ClearProjectError();
            }
            Console.WriteLine("\r\nRFDMonitor - RFDRobo Concluído ...");
            ProjectData.EndApp();
        }

        private static bool DentroDaPasta(string pastaBase, string nomeArquivo)
        {
            try
            {
                string baseCompleta = Path.GetFullPath(pastaBase);
                if (!baseCompleta.EndsWith(Path.DirectorySeparatorChar.ToString())) baseCompleta += Path.DirectorySeparatorChar;
                string destino = Path.GetFullPath(pastaBase + nomeArquivo);
                return destino.StartsWith(baseCompleta, StringComparison.OrdinalIgnoreCase);
            }
            catch (Exception)
            {
                return false;
            }
        }

        private static void GravaLogOperacao(string Mensagem, string ArquivoLogOperacao)
        {
            string directoryName = AppDomain.CurrentDomain.BaseDirectory + "LogOperacao";
            if (!Directory.Exists(directoryName)) Directory.CreateDirectory(directoryName);
            Mensagem = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.DateAndTime.Now, "dd/MM/yyyy HH:mm:ss") + " -> Arquivo:  ->  // CaixaEntrada:   -> Msg: " + Mensagem + "\r\n";
            try
            {
                File.AppendAllText(directoryName + @"\" + ArquivoLogOperacao, Mensagem);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
        }

        private class MyWebClient : WebClient
        {
            [DebuggerNonUserCode]
            public MyWebClient()
            {
                List<WeakReference> listaRef = __ENCList;
                Monitor.Enter(listaRef);
                try
                {
                    __ENCList.Add(new WeakReference(this));
                }
                finally
                {
                    Monitor.Exit(listaRef);
                }
            }

            protected override WebRequest GetWebRequest(Uri uri)
            {
                WebRequest request = base.GetWebRequest(uri);
                request.Timeout = 1200000;
                return request;
            }

            private static List<WeakReference> __ENCList = new List<WeakReference>();
        }
    }
}
