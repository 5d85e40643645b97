' Stand-in for Microsoft Outlook's interop (Microsoft.Office.Interop.Outlook), not Outlook itself: the mail
' store is the directory "Outlook" in the program's folder. Each mail folder is a directory named as the
' caller names it (the default folders by their Portuguese names, e.g. "Caixa de Entrada"); each item of a
' folder is a file there, which is that mail's one attachment (SaveAsFile copies it). Moving or deleting a
' mail moves its file ("Itens Excluídos" for Delete).
Namespace Global.Microsoft.Office.Interop.Outlook

    Public Enum OlDefaultFolders
        olFolderDeletedItems = 3
        olFolderOutbox = 4
        olFolderSentMail = 5
        olFolderInbox = 6
        olFolderDrafts = 16
    End Enum

    <System.Runtime.InteropServices.ComVisible(True), System.Runtime.InteropServices.ProgId("Outlook.Application")>
    Public Class Application

        ' Type is "MAPI", the only kind Outlook has.
        Public Function GetNamespace(Type As String) As [NameSpace]
            Return New [NameSpace]()
        End Function

        Public Sub Quit()
        End Sub

    End Class

    Public Class [NameSpace]

        Friend Shared ReadOnly Property PastaRaiz As String
            Get
                Return System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Outlook")
            End Get
        End Property

        Public Sub Logon(Optional Profile As Object = Nothing, Optional Password As Object = Nothing, Optional ShowDialog As Object = Nothing, Optional NewSession As Object = Nothing)
            System.IO.Directory.CreateDirectory(PastaRaiz)
        End Sub

        Public Sub Logoff()
        End Sub

        ' The folders at the top of the store.
        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(PastaRaiz)
            End Get
        End Property

        Public Function GetDefaultFolder(FolderType As OlDefaultFolders) As MAPIFolder
            Dim Nome As String
            Select Case FolderType
                Case OlDefaultFolders.olFolderInbox : Nome = "Caixa de Entrada"
                Case OlDefaultFolders.olFolderDeletedItems : Nome = "Itens Excluídos"
                Case OlDefaultFolders.olFolderSentMail : Nome = "Itens Enviados"
                Case OlDefaultFolders.olFolderOutbox : Nome = "Caixa de Saída"
                Case OlDefaultFolders.olFolderDrafts : Nome = "Rascunhos"
                Case Else : Throw New ArgumentOutOfRangeException(NameOf(FolderType))
            End Select
            Return New MAPIFolder(System.IO.Directory.CreateDirectory(System.IO.Path.Combine(PastaRaiz, Nome)).FullName)
        End Function

    End Class

    Public Class MAPIFolder

        Friend Sub New(Diretorio As String)
            FolderPath = Diretorio
        End Sub

        ' The directory that holds this folder's items.
        Public ReadOnly Property FolderPath As String

        Public ReadOnly Property Name As String
            Get
                Return System.IO.Path.GetFileName(FolderPath)
            End Get
        End Property

        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(FolderPath)
            End Get
        End Property

        Public ReadOnly Property Items As Items
            Get
                Return New Items(FolderPath)
            End Get
        End Property

    End Class

    ' The subfolders of a folder, read afresh at each call, as Outlook shows them live.
    Public Class Folders
        Implements IEnumerable

        Private ReadOnly Diretorio As String

        Friend Sub New(Diretorio As String)
            Me.Diretorio = Diretorio
        End Sub

        Private Function Lista() As List(Of MAPIFolder)
            If Not System.IO.Directory.Exists(Diretorio) Then Return New List(Of MAPIFolder)
            Return System.IO.Directory.GetDirectories(Diretorio).OrderBy(Function(d) d, StringComparer.OrdinalIgnoreCase).Select(Function(d) New MAPIFolder(d)).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Lista().Count
            End Get
        End Property

        ' Index is the folder's name, or its position counted from 1. A missing folder throws, as in Outlook.
        Default Public ReadOnly Property Item(Index As Object) As MAPIFolder
            Get
                If TypeOf Index Is String Then
                    Dim Achada = Lista().FirstOrDefault(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If Achada Is Nothing Then Throw New System.Runtime.InteropServices.COMException("Pasta não encontrada: " & CStr(Index))
                    Return Achada
                End If
                Return Lista()(CInt(Index) - 1)
            End Get
        End Property

        Public Function Add(Name As String, Optional Type As Object = Nothing) As MAPIFolder
            Return New MAPIFolder(System.IO.Directory.CreateDirectory(System.IO.Path.Combine(Diretorio, Name)).FullName)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista().GetEnumerator()
        End Function

    End Class

    ' The mails of a folder: one MailItem for each file in its directory, by file name, read afresh at each call.
    Public Class Items
        Implements IEnumerable

        Private ReadOnly Diretorio As String

        Friend Sub New(Diretorio As String)
            Me.Diretorio = Diretorio
        End Sub

        Private Function Lista() As List(Of MailItem)
            If Not System.IO.Directory.Exists(Diretorio) Then Return New List(Of MailItem)
            Return System.IO.Directory.GetFiles(Diretorio).OrderBy(Function(a) a, StringComparer.OrdinalIgnoreCase).Select(Function(a) New MailItem(a)).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Lista().Count
            End Get
        End Property

        ' Index counts from 1, as in Outlook.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return Lista()(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista().GetEnumerator()
        End Function

    End Class

    Public Class MailItem

        Private Arquivo As String

        Friend Sub New(Arquivo As String)
            Me.Arquivo = Arquivo
        End Sub

        ' The file's name stands for the subject; the store keeps no sender, recipients or body.
        Public ReadOnly Property Subject As String
            Get
                Return System.IO.Path.GetFileName(Arquivo)
            End Get
        End Property

        Public ReadOnly Property SenderEmailAddress As String = ""
        Public ReadOnly Property [To] As String = ""
        Public ReadOnly Property Body As String = ""
        Public Property UnRead As Boolean = True

        Public ReadOnly Property EntryID As String
            Get
                Return Arquivo
            End Get
        End Property

        Public ReadOnly Property ReceivedTime As Date
            Get
                Return System.IO.File.GetLastWriteTime(Arquivo)
            End Get
        End Property

        Public ReadOnly Property Attachments As Attachments
            Get
                Return New Attachments(Arquivo)
            End Get
        End Property

        Public Function Move(DestFldr As MAPIFolder) As Object
            Dim Destino As String = System.IO.Path.Combine(DestFldr.FolderPath, System.IO.Path.GetFileName(Arquivo))
            If System.IO.File.Exists(Destino) Then System.IO.File.Delete(Destino)
            System.IO.File.Move(Arquivo, Destino)
            Return New MailItem(Destino)
        End Function

        ' As in Outlook, a deleted mail goes to the deleted items folder; deleted there, it is gone.
        Public Sub Delete()
            Dim Excluidos As MAPIFolder = New [NameSpace]().GetDefaultFolder(OlDefaultFolders.olFolderDeletedItems)
            If String.Equals(System.IO.Path.GetDirectoryName(Arquivo).TrimEnd(System.IO.Path.DirectorySeparatorChar), Excluidos.FolderPath.TrimEnd(System.IO.Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase) Then
                System.IO.File.Delete(Arquivo)
            Else
                Arquivo = DirectCast(Move(Excluidos), MailItem).Arquivo
            End If
        End Sub

    End Class

    Public Class Attachments
        Implements IEnumerable

        Private ReadOnly Lista As New List(Of Attachment)

        Friend Sub New(Arquivo As String)
            Lista.Add(New Attachment(Arquivo))
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Lista.Count
            End Get
        End Property

        ' Index counts from 1, as in Outlook.
        Default Public ReadOnly Property Item(Index As Object) As Attachment
            Get
                Return Lista(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista.GetEnumerator()
        End Function

    End Class

    Public Class Attachment

        Private ReadOnly Arquivo As String

        Friend Sub New(Arquivo As String)
            Me.Arquivo = Arquivo
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return System.IO.Path.GetFileName(Arquivo)
            End Get
        End Property

        ' Copies the attachment to Path, replacing a file already there.
        Public Sub SaveAsFile(Path As String)
            System.IO.File.Copy(Arquivo, Path, True)
        End Sub

    End Class

End Namespace
