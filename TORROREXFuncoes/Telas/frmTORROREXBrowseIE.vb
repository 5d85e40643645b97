''' <summary>
''' Visualizador de XML: mostra o arquivo de NomeArquivoVisualizar, ou o XML de ConteudoPaginaXML,
''' que antes é gravado em tmp_doc.XML na pasta do programa (o chamador apaga esse arquivo depois).
''' Um XML válido é mostrado indentado; qualquer outro conteúdo, como está.
''' </summary>
Public Class frmTORROREXBrowseIE

    Public NomeArquivoVisualizar As String = ""
    Public ConteudoPaginaXML As String = ""

    ''' <summary>Arquivo onde o conteúdo passado em ConteudoPaginaXML é gravado para visualização.</summary>
    Public Shared ReadOnly Property ArquivoTemporario As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory & "tmp_doc.XML"
        End Get
    End Property

    Private Sub frmTORROREXBrowseIE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim Arquivo As String = NomeArquivoVisualizar
            If Arquivo.Trim.Length = 0 Then
                Arquivo = ArquivoTemporario
                IO.File.WriteAllText(Arquivo, If(ConteudoPaginaXML, ""), New System.Text.UTF8Encoding(False))
            End If
            Me.Text = "Visualizar XML - " & IO.Path.GetFileName(Arquivo)
            txtConteudo.Text = FormatarXML(IO.File.ReadAllText(Arquivo))
            txtConteudo.SelectionStart = 0
            txtConteudo.SelectionLength = 0
        Catch ex As Exception
            MsgBox("Não Foi Possível Visualizar o XML: " & ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>O XML indentado, um elemento por linha; texto que não é XML volta sem mudança.</summary>
    Public Shared Function FormatarXML(ByVal Conteudo As String) As String
        If Conteudo Is Nothing Then Return ""
        Try
            Dim Documento As XDocument = XDocument.Parse(Conteudo)
            Dim Texto As String = Documento.ToString()
            If Documento.Declaration IsNot Nothing Then Texto = Documento.Declaration.ToString() & vbCrLf & Texto
            Return Texto.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Catch ex As Xml.XmlException
            Return Conteudo
        End Try
    End Function

End Class
