' Rewrites a pipe-delimited fiscal text file (registers 0000, C100, C170, D100, D101) into a copy
' whose name is prefixed "QUESTOR_", filling document and item values from data loaded from the
' database. GerarQUESTOR_PVA checks the 0000 header against the period and inbox chosen on the
' form, then loads two DataTables through RetornaTabela. It then walks the lines from C001 onward,
' rewriting entry-side C100 and C170 lines and adding D101 lines after each D100. C170 rewriting
' uses the keys left by the C100 before it, so the file's parent-before-child order must hold.
' After the run, whether it succeeds or fails, the work is handed to TSPEDMalote when the form
' settings allow it, and the Finally block resets the connection and progress controls.
Imports TORROREXFuncoes.TSPEDMalote
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports ValdaNo


Partial Public Class frmIntFisc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads and sets form-level state (CaixaEntrada, IndAtiv, TSPED, Ano, Mes, DB, cmd, Crono). It
    ''' keeps the window repainting only through Application.DoEvents calls between steps. Both
    ''' early exits before the Try skip all cleanup, because nothing has been opened at that point.
    ''' </summary>
    Private Sub GerarQUESTOR_PVA()
        Dim arquivoEntrada As String = ""
        Dim arquivoSaida As String = ""

        ' Declared outside the loop so they carry over from a C100 line to the C170 lines after
        ' it. Each C170 is matched, and rewritten only if IND_OPER is "0", using the keys of the
        ' last C100 seen.
        Dim IND_OPER As String = ""
        Dim IND_EMIT As String = ""
        Dim COD_PART As String = ""
        Dim COD_MOD As String = ""
        Dim COD_SIT As String = ""
        Dim NUM_DOC As String = ""

        ofd.DefaultExt = "TXT"
        ofd.Filter = "Text (*.txt;*.dat)|*.txt;*.dat|All files (*.*)|*.*"


        If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            arquivoEntrada = ofd.FileName
            ' The output goes into the same folder with a prefixed name, e.g. "dados\nota.txt"
            ' becomes "dados\QUESTOR_nota.txt". Replace acts on every occurrence, so a folder
            ' whose name contains the file name is prefixed as well.
            arquivoSaida = ofd.FileName.Replace(ofd.SafeFileName, "QUESTOR_" & ofd.SafeFileName)
        Else
            Exit Sub
        End If

        ' vbDefaultButton2 makes No the default, so pressing Enter cancels.
        If MsgBox("Deseja Processar o Arquivo Selecionado ?", vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Try
            Dim vMsgAviso As String = ""
            Dim dtInicio As Date
            Dim dtFim As Date
            Dim dtData_Ini As String
            Dim dtData_Fim As String
            ' The start time is taken before validation and database loading, so the reported
            ' duration covers all of them.
            dtInicio = Now
            dtFim = Now
            Dim lido As String = File.ReadAllText(arquivoEntrada, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            ' Only element 0 lacks a leading vbLf. That is why the C001 search key below and every
            ' rewritten line carry vbLf at the front.
            Dim ln As String() = lido.Split(vbCrLf)
            Dim Linha As String = ln(0).Trim
            ' A line begins with "|", so field 0 is empty and field 1 holds the register code. A
            ' header with fewer parts than indexed here throws, and the Catch reports it.
            If Linha.Split("|")(1).Trim <> "0000" Then
                vMsgAviso += vbCrLf & "- Arquivo não possui Registro 0000 na primeira Linha. Estrutura Invalida!"
            Else
                ' Fields 4 and 5 are read as ddMMyyyy digits, and Mid (1-based) reorders them to
                ' yyyy/MM/dd. Characters 5-8 are the year, 3-4 the month and 1-2 the day, so
                ' IsDate and CDate can parse the result.
                dtData_Ini = Mid(Linha.Split("|")(4), 5, 4) & "/" &
                            Mid(Linha.Split("|")(4), 3, 2) & "/" &
                            Mid(Linha.Split("|")(4), 1, 2)

                dtData_Fim = Mid(Linha.Split("|")(5), 5, 4) & "/" &
                            Mid(Linha.Split("|")(5), 3, 2) & "/" &
                            Mid(Linha.Split("|")(5), 1, 2)

                ' Either unparsable date adds the warning. The ElseIf that calls CDate runs only
                ' when both dates parse.
                If Not IsDate(dtData_Ini) Or Not IsDate(dtData_Fim) Then
                    vMsgAviso += vbCrLf & "- Arquivo não possui Data de Movimento válida"
                ElseIf Format(CDate(dtData_Ini), "yyyyMM") <> Format(txtPeriodoDe.Value, "yyyyMM") Or Format(CDate(dtData_Fim), "yyyyMM") <> Format(txtPeriodoDe.Value, "yyyyMM") Then
                    vMsgAviso += vbCrLf & vbCrLf & "- Arquivo pertence ao período entre " & Format(CDate(dtData_Ini), "dd/MM/yyyy") &
                        " a " & Format(CDate(dtData_Fim), "dd/MM/yyyy") & " e não pertence à competência selecionada na tela"
                End If

                ' Field 7 is compared untrimmed with the inbox selected on the form.
                If Linha.Split("|")(7) <> CaixaEntrada Then
                    vMsgAviso += vbCrLf & vbCrLf & "- Arquivo não pertence à Caixa de Entrada selecionada"
                End If
            End If


            ' Warnings are collected first so every problem is shown in one message. Exit Sub
            ' inside Try still runs Finally, which closes DB only if it is open.
            If vMsgAviso.Trim.Length > 0 Then
                MsgBox("ALERTA:" & vbCrLf & vMsgAviso, vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If


            Dim ds As New System.Data.DataSet
            Dim da As New OleDbDataAdapter
            Dim cancel As Boolean = True


            Dim StPeriodo As String = ""

            ' The fallback is written back into ConnectionStringSPED itself, so later runs reuse
            ' it without checking again.
            If ConnectionStringSPED.Trim.Length = 0 Then ConnectionStringSPED = MySettingsConnectionStringCENTRALIZADOR
            DB.ConnectionString = ConnectionStringSPED
            cmd.Connection = DB
            ' For ADO.NET commands a timeout of zero means wait without limit.
            cmd.CommandTimeout = 0
            If DB.State = ConnectionState.Closed Then DB.Open()

            Crono.Reset()
            Crono.Start()
            ' Ano and Mes are form fields taken from the first day of the chosen month. For
            ' example, month 3 gives "…/03/01", so Mes is "03". The Select filters below compare
            ' them as text.
            StPeriodo = Format(Year(txtPeriodoDe.Value), "0000") & "/" & Format(Month(txtPeriodoDe.Value), "00") & "/01"
            Ano = StPeriodo.Split("/")(0)
            Mes = StPeriodo.Split("/")(1)
            lblStatus.Text = "Status: Pesquisando e Retornando a C170 com COD_MOD '55'"
            Application.DoEvents()
            ' The model codes are passed as a quoted list. Later lookups by the names "C170" and
            ' "D101" depend on the returned tables carrying those names.
            ds.Tables.Add(RetornaTabela("'" & "01" & "','" & "55" & "'", "C170", "0"))

            lblStatus.Text = "Status: Pesquisando e Retornando a CD101 com COD_MOD '57'"
            Application.DoEvents()
            ds.Tables.Add(RetornaTabela("'" & "57" & "'", "D101", ""))

            ProgressBar1.Visible = True
            ProgressBar1.Minimum = 0
            ' The maximum is the last index, so assigning i to Value stays in range while i
            ' indexes ln.
            ProgressBar1.Maximum = ln.Length - 1
            ProgressBar1.Value = 0

            Dim myCombo As New System.Windows.Forms.ComboBox
            ' The ComboBox is never shown. It serves only for FindString, which returns the first
            ' item beginning with the text (case-insensitive) or -1. A -1 makes ln(i) throw into
            ' the Catch.
            myCombo.Items.AddRange(ln)

            ' Processing starts at the C001 element. Lines before it (0000, block 0 and so on) are
            ' written back unchanged.
            Dim i As Integer = myCombo.FindString(vbLf & "|C001|")
            ' Any text that sorts below "|C400|" also sorts below "|E990|", so the second test
            ' decides. The loop therefore runs through the C, D and early E lines and stops at the
            ' E990 line or anything sorting after it. If no such line exists, i runs past the
            ' array and the Catch handles the exception.
            While ln(i) < vbLf & "|C400|" Or ln(i) < vbLf & "|E990|"
                ' String.Trim strips the leading vbLf as well as spaces, so field 1 of Linha is
                ' the register code.
                Linha = ln(i).Trim
                ProgressBar1.Value = i

                lblStatus.Text = "Status: Lendo e Replicando Registro: " & Linha.Split("|")(1).Trim & " - Linha: " & ProgressBar1.Value & " / " & ProgressBar1.Maximum
                Application.DoEvents()
                ' Registers other than C100, C170 and D100 are copied through untouched.
                Select Case Linha.Split("|")(1).Trim
                    Case "C100"
                        IND_OPER = Linha.Split("|")(2).Trim
                        IND_EMIT = Linha.Split("|")(3).Trim
                        COD_PART = Linha.Split("|")(4).Trim
                        COD_MOD = Linha.Split("|")(5).Trim
                        COD_SIT = Linha.Split("|")(6).Trim
                        NUM_DOC = Linha.Split("|")(8).Trim
                        ' Only entry documents (IND_OPER "0") are rewritten. Other C100 lines keep
                        ' their text but still set the keys checked by the C170 case.
                        If IND_OPER = "0" Then
                            Dim NovaLinha As String = ""
                            Dim StWhere As String = ""
                            ' Filter expression for DataTable.Select. Every column named here must
                            ' exist in the C170 table, and each value is wrapped by Funcoes.aspas.
                            StWhere &= " Ano                   =" & Funcoes.aspas(Ano)
                            StWhere &= " AND Mes               =" & Funcoes.aspas(Mes)
                            StWhere &= " AND CaixaEntrada      =" & Funcoes.aspas(CaixaEntrada)
                            StWhere &= " AND IND_OPER          =" & Funcoes.aspas(IND_OPER)
                            StWhere &= " AND IND_EMIT          =" & Funcoes.aspas(IND_EMIT)
                            StWhere &= " AND COD_PART          =" & Funcoes.aspas(COD_PART)
                            StWhere &= " AND COD_MOD           =" & Funcoes.aspas(COD_MOD)
                            StWhere &= " AND COD_SIT           =" & Funcoes.aspas(COD_SIT)
                            StWhere &= " AND NUM_DOC           =" & Funcoes.aspas(NUM_DOC)

                            Dim BufferVL_FRT As String = ""
                            Dim BufferVL_SEG As String = ""
                            Dim BufferVL_OUT_DA As String = ""
                            Dim VL_BC_ICMS As String = ""
                            Dim VL_ICMS As String = ""
                            Dim VL_BC_ICMS_ST As String = ""
                            Dim VL_ICMS_ST As String = ""
                            Dim VL_IPI As String = ""
                            ' All item rows stored for this document, possibly none. With none,
                            ' every total stays "" and the original fields are kept.
                            Dim Dr() As System.Data.DataRow = ds.Tables("C170").Select(StWhere)
                            Dim VL_ICMS_ST_Original As String
                            Dim VL_IPI_Original As String

                            Dim ValorContabil As String = Linha.Split("|")(16).Trim
                            ' When IndAtiv is not "0", each item's original IPI and ICMS ST are
                            ' taken off field 16. For example, 1000 with items (IPI 50, ST 30) and
                            ' (IPI 20, ST 0) leaves 900.
                            If IndAtiv <> "0" Then
                                For iItem As Integer = 0 To Dr.Length - 1
                                    VL_ICMS_ST_Original = Dr(iItem).Item("VL_ICMS_ST_Original").ToString.Trim
                                    VL_IPI_Original = Dr(iItem).Item("VL_IPI_Original").ToString.Trim
                                    ValorContabil = Funcoes.MyVal(ValorContabil) - Funcoes.MyVal(VL_IPI_Original) - Funcoes.MyVal(VL_ICMS_ST_Original)
                                Next
                            End If

                            ' Running totals are kept as strings. Each pass converts the total
                            ' back with MyVal after turning commas into dots. Item freights 10 and
                            ' 5.5 leave BufferVL_FRT holding 15.5 as text.
                            For iItem As Integer = 0 To Dr.Length - 1
                                BufferVL_FRT = Funcoes.MyVal(BufferVL_FRT.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("BufferVL_FRT").ToString.Trim.Replace(",", "."))
                                BufferVL_SEG = Funcoes.MyVal(BufferVL_SEG.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("BufferVL_SEG").ToString.Trim.Replace(",", "."))
                                BufferVL_OUT_DA = Funcoes.MyVal(BufferVL_OUT_DA.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("BufferVL_OUT_DA").ToString.Trim.Replace(",", "."))
                                VL_BC_ICMS = Funcoes.MyVal(VL_BC_ICMS.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("VL_BC_ICMS").ToString.Trim.Replace(",", "."))
                                VL_ICMS = Funcoes.MyVal(VL_ICMS.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("VL_ICMS").ToString.Trim.Replace(",", "."))
                                VL_BC_ICMS_ST = Funcoes.MyVal(VL_BC_ICMS_ST.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("VL_BC_ICMS_ST").ToString.Trim.Replace(",", "."))
                                VL_ICMS_ST = Funcoes.MyVal(VL_ICMS_ST.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("VL_ICMS_ST").ToString.Trim.Replace(",", "."))
                                VL_IPI = Funcoes.MyVal(VL_IPI.Replace(",", ".")) + Funcoes.MyVal(Dr(iItem).Item("VL_IPI").ToString.Trim.Replace(",", "."))
                            Next

                            '29

                            NovaLinha = "|" & Linha.Split("|")(1).Trim
                            ' Fields 1 to 29 are copied in order, so the C100 line must split into
                            ' at least 30 parts, or the indexing throws.
                            NovaLinha &= "|" & Linha.Split("|")(2).Trim
                            NovaLinha &= "|" & Linha.Split("|")(3).Trim
                            NovaLinha &= "|" & Linha.Split("|")(4).Trim
                            NovaLinha &= "|" & Linha.Split("|")(5).Trim
                            NovaLinha &= "|" & Linha.Split("|")(6).Trim
                            NovaLinha &= "|" & Linha.Split("|")(7).Trim
                            NovaLinha &= "|" & Linha.Split("|")(8).Trim
                            NovaLinha &= "|" & Linha.Split("|")(9).Trim
                            NovaLinha &= "|" & Linha.Split("|")(10).Trim
                            NovaLinha &= "|" & Linha.Split("|")(11).Trim
                            NovaLinha &= "|" & Linha.Split("|")(12).Trim
                            NovaLinha &= "|" & Linha.Split("|")(13).Trim
                            NovaLinha &= "|" & Linha.Split("|")(14).Trim
                            NovaLinha &= "|" & Linha.Split("|")(15).Trim
                            ' Format yields text that is compared numerically with 0. A positive
                            ' total replaces the file's value, while a total that is zero or
                            ' negative keeps the original field. Only this field is re-formatted
                            ' to two decimals; the others receive the total string as it stands.
                            NovaLinha &= "|" & IIf(Format(Val(ValorContabil.Replace(",", ".")), "#0.00") > 0, Format(Val(ValorContabil.Replace(",", ".")), "#0.00"), Linha.Split("|")(16).Trim)
                            NovaLinha &= "|" & Linha.Split("|")(17).Trim
                            NovaLinha &= "|" & IIf(Format(Val(BufferVL_FRT.Replace(",", ".")), "#0.00") > 0, BufferVL_FRT, Linha.Split("|")(18).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(BufferVL_SEG.Replace(",", ".")), "#0.00") > 0, BufferVL_SEG, Linha.Split("|")(19).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(BufferVL_OUT_DA.Replace(",", ".")), "#0.00") > 0, BufferVL_OUT_DA, Linha.Split("|")(20).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_BC_ICMS.Replace(",", ".")), "#0.00") > 0, VL_BC_ICMS, Linha.Split("|")(21).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_ICMS.Replace(",", ".")), "#0.00") > 0, VL_ICMS, Linha.Split("|")(22).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_BC_ICMS_ST.Replace(",", ".")), "#0.00") > 0, VL_BC_ICMS_ST, Linha.Split("|")(23).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_ICMS_ST.Replace(",", ".")), "#0.00") > 0, VL_ICMS_ST, Linha.Split("|")(24).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_IPI.Replace(",", ".")), "#0.00") > 0, VL_IPI, Linha.Split("|")(25).Trim)
                            NovaLinha &= "|" & Linha.Split("|")(26).Trim
                            NovaLinha &= "|" & Linha.Split("|")(27).Trim
                            NovaLinha &= "|" & Linha.Split("|")(28).Trim
                            NovaLinha &= "|" & Linha.Split("|")(29).Trim

                            ' The vbLf prefix keeps the rewritten element shaped like its
                            ' neighbours for the vbCr join at the end.
                            ln(i) = vbLf & NovaLinha
                        End If
                    Case "C170"
                        ' IND_OPER here is the value left by the latest C100, not a field of this
                        ' line.
                        If IND_OPER = "0" Then
                            Dim NovaLinha As String = ""
                            Dim StWhereItens As String = ""
                            StWhereItens &= " Ano                   =" & Funcoes.aspas(Ano)
                            StWhereItens &= " AND Mes               =" & Funcoes.aspas(Mes)
                            StWhereItens &= " AND CaixaEntrada      =" & Funcoes.aspas(CaixaEntrada)
                            StWhereItens &= " AND IND_OPER          =" & Funcoes.aspas(IND_OPER)
                            StWhereItens &= " AND IND_EMIT          =" & Funcoes.aspas(IND_EMIT)
                            StWhereItens &= " AND COD_PART          =" & Funcoes.aspas(COD_PART)
                            StWhereItens &= " AND COD_MOD           =" & Funcoes.aspas(COD_MOD)
                            StWhereItens &= " AND COD_SIT           =" & Funcoes.aspas(COD_SIT)
                            StWhereItens &= " AND NUM_DOC           =" & Funcoes.aspas(NUM_DOC)
                            ' The item number and code come from fields 2 and 3 untrimmed, so
                            ' stray spaces in the file would prevent a match.
                            StWhereItens &= " AND C170_NUM_ITEM     =" & Funcoes.aspas(Linha.Split("|")(2))
                            StWhereItens &= " AND COD_ITEM          =" & Funcoes.aspas(Linha.Split("|")(3))

                            Dim VL_BC_ICMS_ST As String = ""
                            Dim VL_ICMS_ST As String = ""
                            Dim ALIQ_ST As String = ""
                            Dim VL_BC_IPI As String = ""
                            Dim VL_IPI As String = ""
                            Dim ALIQ_IPI As String = ""
                            Dim CST_IPI As String = ""
                            Dim VL_DESC As String = ""
                            Dim VL_ITEM_MENOS_ICMS_IPI As String = Linha.Split("|")(7).Trim
                            Dim VL_ICMS_ST_Original As String = ""
                            Dim VL_IPI_Original As String = ""

                            ' Only the first matching row is used. With no match, all values stay
                            ' "" and every IIf below falls back to the file's field.
                            Dim Dr() As System.Data.DataRow = ds.Tables("C170").Select(StWhereItens)
                            If Dr.Length > 0 Then
                                VL_BC_ICMS_ST = Dr(0).Item("VL_BC_ICMS_ST").ToString.Trim
                                VL_ICMS_ST = Dr(0).Item("VL_ICMS_ST").ToString.Trim
                                ALIQ_ST = Dr(0).Item("ALIQ_ST").ToString.Trim
                                VL_BC_IPI = Dr(0).Item("VL_BC_IPI").ToString.Trim
                                VL_IPI = Dr(0).Item("VL_IPI").ToString.Trim
                                ALIQ_IPI = Dr(0).Item("ALIQ_IPI").ToString.Trim
                                CST_IPI = Dr(0).Item("CST_IPI").ToString.Trim
                                VL_DESC = Dr(0).Item("VL_DESC").ToString.Trim
                                VL_ICMS_ST_Original = Dr(0).Item("VL_ICMS_ST_Original").ToString.Trim
                                VL_IPI_Original = Dr(0).Item("VL_IPI_Original").ToString.Trim
                            End If

                            ' Same deduction as for C100, applied to field 7. For example, 200
                            ' with IPI 10 and ICMS ST 15 becomes 175.
                            If IndAtiv <> "0" Then
                                VL_ITEM_MENOS_ICMS_IPI = Funcoes.MyVal(VL_ITEM_MENOS_ICMS_IPI) - Funcoes.MyVal(VL_IPI_Original) - Funcoes.MyVal(VL_ICMS_ST_Original)
                            End If

                            ' Fields 1 to 37 are rebuilt in order, so the C170 line must split
                            ' into at least 38 parts.
                            NovaLinha = "|" & Linha.Split("|")(1).Trim
                            NovaLinha &= "|" & Linha.Split("|")(2).Trim
                            NovaLinha &= "|" & Linha.Split("|")(3).Trim
                            NovaLinha &= "|" & Linha.Split("|")(4).Trim
                            NovaLinha &= "|" & Linha.Split("|")(5).Trim
                            NovaLinha &= "|" & Linha.Split("|")(6).Trim
                            ' A positive result replaces field 7, formatted with two decimals.
                            ' Zero or negative keeps the original.
                            NovaLinha &= "|" & IIf(Format(Val(VL_ITEM_MENOS_ICMS_IPI.Replace(",", ".")), "#0.00") > 0, Format(Val(VL_ITEM_MENOS_ICMS_IPI.Replace(",", ".")), "#0.00"), Linha.Split("|")(7).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_DESC.Replace(",", ".")), "#0.00") > 0, VL_DESC, Linha.Split("|")(8).Trim)
                            NovaLinha &= "|" & Linha.Split("|")(9).Trim
                            NovaLinha &= "|" & Linha.Split("|")(10).Trim
                            NovaLinha &= "|" & Linha.Split("|")(11).Trim
                            NovaLinha &= "|" & Linha.Split("|")(12).Trim
                            NovaLinha &= "|" & Linha.Split("|")(13).Trim
                            NovaLinha &= "|" & Linha.Split("|")(14).Trim
                            NovaLinha &= "|" & Linha.Split("|")(15).Trim
                            NovaLinha &= "|" & IIf(Format(Val(VL_BC_ICMS_ST.Replace(",", ".")), "#0.00") > 0, VL_BC_ICMS_ST, Linha.Split("|")(16).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(ALIQ_ST.Replace(",", ".")), "#0.00") > 0, ALIQ_ST, Linha.Split("|")(17).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_ICMS_ST.Replace(",", ".")), "#0.00") > 0, VL_ICMS_ST, Linha.Split("|")(18).Trim)
                            NovaLinha &= "|" & Linha.Split("|")(19).Trim
                            ' CST_IPI is tested by length rather than value, because Val of a code
                            ' made only of zeros is 0 and would fail a numeric test.
                            NovaLinha &= "|" & IIf(CST_IPI.Length > 0, CST_IPI, Linha.Split("|")(20).Trim)
                            NovaLinha &= "|" & Linha.Split("|")(21).Trim
                            NovaLinha &= "|" & IIf(Format(Val(VL_BC_IPI.Replace(",", ".")), "#0.00") > 0, VL_BC_IPI, Linha.Split("|")(22).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(ALIQ_IPI.Replace(",", ".")), "#0.00") > 0, ALIQ_IPI, Linha.Split("|")(23).Trim)
                            NovaLinha &= "|" & IIf(Format(Val(VL_IPI.Replace(",", ".")), "#0.00") > 0, VL_IPI, Linha.Split("|")(24).Trim)
                            NovaLinha &= "|" & Linha.Split("|")(25).Trim
                            NovaLinha &= "|" & Linha.Split("|")(26).Trim
                            NovaLinha &= "|" & Linha.Split("|")(27).Trim
                            NovaLinha &= "|" & Linha.Split("|")(28).Trim
                            NovaLinha &= "|" & Linha.Split("|")(29).Trim
                            NovaLinha &= "|" & Linha.Split("|")(30).Trim
                            NovaLinha &= "|" & Linha.Split("|")(31).Trim
                            NovaLinha &= "|" & Linha.Split("|")(32).Trim
                            NovaLinha &= "|" & Linha.Split("|")(33).Trim
                            NovaLinha &= "|" & Linha.Split("|")(34).Trim
                            NovaLinha &= "|" & Linha.Split("|")(35).Trim
                            NovaLinha &= "|" & Linha.Split("|")(36).Trim
                            NovaLinha &= "|" & Linha.Split("|")(37).Trim

                            ln(i) = vbLf & NovaLinha
                        End If
                    ' D100 is handled for every line regardless of IND_OPER. Its keys come
                    ' straight from this line's untrimmed fields 2-7 and 9, not from the C100
                    ' variables.
                    Case "D100"
                        Dim DElemento As String = ""
                        Dim StWhereD100 As String = ""
                        StWhereD100 &= " Ano                =" & Funcoes.aspas(Ano)
                        StWhereD100 &= " AND Mes            =" & Funcoes.aspas(Mes)
                        StWhereD100 &= " AND CaixaEntrada   =" & Funcoes.aspas(CaixaEntrada)
                        StWhereD100 &= " AND IND_OPER       =" & Funcoes.aspas(Linha.Split("|")(2))
                        StWhereD100 &= " AND IND_EMIT       =" & Funcoes.aspas(Linha.Split("|")(3))
                        StWhereD100 &= " AND COD_PART       =" & Funcoes.aspas(Linha.Split("|")(4))
                        StWhereD100 &= " AND COD_MOD        =" & Funcoes.aspas(Linha.Split("|")(5))
                        StWhereD100 &= " AND COD_SIT        =" & Funcoes.aspas(Linha.Split("|")(6))
                        StWhereD100 &= " AND SER            =" & Funcoes.aspas(Linha.Split("|")(7))
                        StWhereD100 &= " AND NUM_DOC        =" & Funcoes.aspas(Linha.Split("|")(9))
                        ' D101 rows for this transport document, matched on the same keys plus
                        ' SER. With zero rows the D100 element stays unchanged.
                        Dim DR_D101() As System.Data.DataRow = ds.Tables("D101").Select(StWhereD100)
                        For ii As Integer = 0 To DR_D101.Length - 1
                            lblStatus.Text = "Status: Copiando Registros da D101"
                            Application.DoEvents()

                            ' Each generated D101 line ends with "|" after the last field
                            ' (NatRecCOFINS).
                            DElemento = "|D101|"
                            DElemento &= DR_D101(ii).Item("C170_NUM_ITEM") & "|"
                            DElemento &= DR_D101(ii).Item("COD_ITEM").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("DESCR_COMPL").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("QTD").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("UNID").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_ITEM").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_DESC").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("IND_MOV").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("CST_ICMS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("CFOP").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("COD_NAT").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_BC_ICMS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("ALIQ_ICMS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_ICMS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_BC_ICMS_ST").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("ALIQ_ST").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_ICMS_ST").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("IND_APUR").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("CST_IPI").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("COD_ENQ").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_BC_IPI").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("ALIQ_IPI").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_IPI").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("CST_PIS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_BC_PIS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("ALIQ_PIS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("QUANT_BC_PIS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("ALIQ_PIS_V").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_PIS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("CST_COFINS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_BC_COFINS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("ALIQ_COFINS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("QUANT_BC_COFINS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("ALIQ_COFINS_V").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("VL_COFINS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("COD_CTA").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("NatRecPIS").ToString.Trim & "|"
                            DElemento &= DR_D101(ii).Item("NatRecCOFINS").ToString.Trim & "|"

                            ' The new lines are appended inside the same element, after a full
                            ' vbCrLf. The final vbCr join then separates this element from the
                            ' next one, which starts with vbLf. Several rows are appended in table
                            ' order.
                            ln(i) &= vbCrLf & DElemento
                        Next
                End Select

                ' No bounds check is made here. The loop test alone decides when to stop.
                i += 1
            End While

            ProgressBar1.Value = ProgressBar1.Maximum

            ' Split removed only the vbCr, so joining with vbCr puts it back where each vbCr
            ' stood. Untouched elements keep their own vbLf, and rewritten ones start with vbLf.
            ' WriteAllText writes in the same single-byte encoding used to read the input.
            Dim EmRev As String = Join(ln, vbCr)
            ' File.WriteAllText replaces any existing file at that path.
            File.WriteAllText(arquivoSaida, EmRev, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            dtFim = Now

            lblStatus.Text = "Status: Processamento Concluído!"

            Crono.Stop()


            ' Both times come from Now, so the message shows wall-clock start and end.
            MsgBox("Arquivo criado com sucesso" & vbCrLf & "Data/Hora início do processo : " & dtInicio & vbCrLf & "Data/Hora final do processo : " & dtFim, vbExclamation + vbOKOnly, "MENSAGEM")

            ' The hand-off runs only when this is not the history server and TSPED is "S". On
            ' success the fifth argument is an empty string.
            If MySettingsEstaServidorHistorico <> "S" Then
                If TSPED = "S" Then
                    Dim cTSPEDMalote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                    cTSPEDMalote.StatusComplemento = "QUESTOR_PVA (DOC FISCAL) | "
                    cTSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, txtPeriodoDe.Value.Year, Format(Val(txtPeriodoDe.Value.Month), "00"), "INTF", "", MySettingsUsuarioLogin)
                End If
            End If

        Catch ex As Exception
            ' On failure the same hand-off is made with ex.ToString as the fifth argument. If that
            ' call throws, the new exception leaves the method after Finally runs.
            MsgBox(ex.Message)
            If MySettingsEstaServidorHistorico <> "S" Then
                If TSPED = "S" Then
                    Dim cTSPEDMalote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                    cTSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, txtPeriodoDe.Value.Year, Format(Val(txtPeriodoDe.Value.Month), "00"), "INTF", ex.ToString, MySettingsUsuarioLogin)
                End If
            End If

            ' Finally repeats this close. The State check makes the second close a no-op.
            If DB.State = ConnectionState.Open Then DB.Close()
            Exit Sub
        Finally
            ' Runs after every exit from the Try (the warning exit, success and the Catch), so the
            ' status label and progress bar are reset each time processing began.
            Crono.Stop()
            If DB.State = ConnectionState.Open Then DB.Close()
            lblStatus.Text = ""
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
        End Try

    End Sub

End Class
