' Stand-in for Microsoft Outlook's interop (Microsoft.Office.Interop.Outlook), not Outlook itself: the mail
' store is the directory "Outlook" in the program's folder. Each mail folder is a directory named as the
' caller names it (the default folders by their Portuguese names, e.g. "Caixa de Entrada"); each item of a
' folder is a file there, which is that mail's one attachment (SaveAsFile copies it). Moving or deleting a
' mail moves its file ("Itens Excluídos" for Delete).
Namespace Global.Microsoft.Office.Interop.Outlook

    Public Enum OlDefaultFolders
        olFolderDeletedItems = 3
        olFolderInbox = 6
    End Enum

    Public Class Application

        ' Type is "MAPI", the only kind Outlook has.
        Public Function GetNamespace(Type As String) As [NameSpace]
            Return New [NameSpace]()
        End Function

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

        Public Function GetDefaultFolder(FolderType As OlDefaultFolders) As MAPIFolder
            Dim Nome As String
            Select Case FolderType
                Case OlDefaultFolders.olFolderInbox : Nome = "Caixa de Entrada"
                Case OlDefaultFolders.olFolderDeletedItems : Nome = "Itens Excluídos"
                Case Else : Throw New ArgumentOutOfRangeException(NameOf(FolderType))
            End Select
            Return New MAPIFolder(System.IO.Directory.CreateDirectory(System.IO.Path.Combine(PastaRaiz, Nome)).FullName)
        End Function

    End Class

    Public Class MAPIFolder

        ' The directory that holds this folder's items.
        Friend ReadOnly Diretorio As String

        Friend Sub New(Diretorio As String)
            Me.Diretorio = Diretorio
        End Sub

        Public ReadOnly Property Items As Items
            Get
                Return New Items(Diretorio)
            End Get
        End Property

    End Class

    ' The mails of a folder: one MailItem for each file in its directory, by file name, read afresh at each call.
    Public Class Items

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

    End Class

    Public Class MailItem

        Private ReadOnly Arquivo As String

        Friend Sub New(Arquivo As String)
            Me.Arquivo = Arquivo
        End Sub

        ' The store keeps no sender or recipients.
        Public ReadOnly Property SenderEmailAddress As String = ""
        Public ReadOnly Property [To] As String = ""

        Public ReadOnly Property EntryID As String
            Get
                Return Arquivo
            End Get
        End Property

        Public ReadOnly Property Attachments As Attachments
            Get
                Return New Attachments(Arquivo)
            End Get
        End Property

        ' As in Outlook, a deleted mail goes to the deleted items folder; deleted there, it is gone.
        Public Sub Delete()
            Dim Excluidos As String = New [NameSpace]().GetDefaultFolder(OlDefaultFolders.olFolderDeletedItems).Diretorio
            If String.Equals(System.IO.Path.GetDirectoryName(Arquivo).TrimEnd(System.IO.Path.DirectorySeparatorChar), Excluidos.TrimEnd(System.IO.Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase) Then
                System.IO.File.Delete(Arquivo)
            Else
                Dim Destino As String = System.IO.Path.Combine(Excluidos, System.IO.Path.GetFileName(Arquivo))
                If System.IO.File.Exists(Destino) Then System.IO.File.Delete(Destino)
                System.IO.File.Move(Arquivo, Destino)
            End If
        End Sub

    End Class

    Public Class Attachments

        Private ReadOnly Arquivo As String

        Friend Sub New(Arquivo As String)
            Me.Arquivo = Arquivo
        End Sub

        ' Each mail of the store has one attachment.
        Public ReadOnly Property Count As Integer
            Get
                Return 1
            End Get
        End Property

        ' Index counts from 1, as in Outlook.
        Default Public ReadOnly Property Item(Index As Object) As Attachment
            Get
                If CInt(Index) <> 1 Then Throw New IndexOutOfRangeException()
                Return New Attachment(Arquivo)
            End Get
        End Property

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
