' Stand-in for the TaskScheduler library (ScheduledTasks, Task, TriggerList, DailyTrigger), a wrapper of the
' Windows Task Scheduler, which these machines lack. Each task is a text file NAME.job in the folder "Tasks"
' of the user's local application data: GetTaskNames lists those files, Task.Save writes one, OpenTask reads
' it back. Nothing runs the tasks, so the account's password is not kept.
Namespace Global.TaskScheduler

    Public Class ScheduledTasks
        Implements IDisposable

        Private ReadOnly Pasta As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Tasks")

        ' The names carry the ".job" suffix, as the Windows scheduler lists them.
        Public Function GetTaskNames() As String()
            If Not System.IO.Directory.Exists(Pasta) Then Return New String() {}
            Return System.IO.Directory.GetFiles(Pasta, "*.job").Select(Function(a) System.IO.Path.GetFileName(a)).ToArray()
        End Function

        ' A new task, written by its Save; a task of that name must not exist yet.
        Public Function CreateTask(name As String) As Task
            Dim Arquivo As String = ArquivoDaTarefa(name)
            If System.IO.File.Exists(Arquivo) Then Throw New ArgumentException("A tarefa já existe: " & name)
            Return New Task(Arquivo)
        End Function

        ' The saved task of that name, or Nothing when there is none.
        Public Function OpenTask(name As String) As Task
            Dim Arquivo As String = ArquivoDaTarefa(name)
            If Not System.IO.File.Exists(Arquivo) Then Return Nothing
            Return Task.Le(Arquivo)
        End Function

        Private Function ArquivoDaTarefa(Nome As String) As String
            Return System.IO.Path.Combine(Pasta, Nome & ".job")
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    Public Class Task

        Private ReadOnly Arquivo As String

        Friend Sub New(Arquivo As String)
            Me.Arquivo = Arquivo
        End Sub

        Public Property ApplicationName As String = ""
        Public Property Parameters As String = ""
        Public Property Comment As String = ""
        Public Property Priority As System.Diagnostics.ProcessPriorityClass = System.Diagnostics.ProcessPriorityClass.Normal
        Public ReadOnly Property AccountName As String = ""
        Public ReadOnly Property Triggers As New TriggerList()

        Public Sub SetAccountInformation(accountName As String, password As String)
            _AccountName = accountName
        End Sub

        Public Sub Save()
            Dim Linhas As New List(Of String) From {
                "ApplicationName=" & ApplicationName,
                "Parameters=" & Parameters,
                "Comment=" & Comment,
                "AccountName=" & AccountName,
                "Priority=" & Priority.ToString()}
            For Each Gatilho As DailyTrigger In Triggers
                Linhas.Add(String.Join(";", "DailyTrigger=" & Gatilho.StartHour, Gatilho.StartMinute, Gatilho.DaysInterval,
                                       Gatilho.Disabled, Gatilho.DurationMinutes, Gatilho.IntervalMinutes, Gatilho.HasEndDate))
            Next
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(Arquivo))
            System.IO.File.WriteAllLines(Arquivo, Linhas)
        End Sub

        Public Sub Close()
        End Sub

        Friend Shared Function Le(Arquivo As String) As Task
            Dim Tarefa As New Task(Arquivo)
            For Each Linha In System.IO.File.ReadAllLines(Arquivo)
                Dim Posicao As Integer = Linha.IndexOf("="c)
                If Posicao < 0 Then Continue For
                Dim Valor As String = Linha.Substring(Posicao + 1)
                Select Case Linha.Substring(0, Posicao)
                    Case "ApplicationName" : Tarefa.ApplicationName = Valor
                    Case "Parameters" : Tarefa.Parameters = Valor
                    Case "Comment" : Tarefa.Comment = Valor
                    Case "AccountName" : Tarefa._AccountName = Valor
                    Case "Priority" : Tarefa.Priority = CType([Enum].Parse(GetType(System.Diagnostics.ProcessPriorityClass), Valor), System.Diagnostics.ProcessPriorityClass)
                    Case "DailyTrigger"
                        Dim Campos As String() = Valor.Split(";"c)
                        Tarefa.Triggers.Add(New DailyTrigger(CShort(Campos(0)), CShort(Campos(1)), CShort(Campos(2))) With {
                            .Disabled = CBool(Campos(3)), .DurationMinutes = CInt(Campos(4)),
                            .IntervalMinutes = CInt(Campos(5)), .HasEndDate = CBool(Campos(6))})
                End Select
            Next
            Return Tarefa
        End Function

    End Class

    Public Class TriggerList
        Inherits System.Collections.ObjectModel.Collection(Of DailyTrigger)
    End Class

    ' Starts the task every DaysInterval days at StartHour:StartMinute; within DurationMinutes from the start it
    ' repeats every IntervalMinutes.
    Public Class DailyTrigger

        Public Sub New(hour As Short, minutes As Short, Optional daysInterval As Short = 1)
            StartHour = hour
            StartMinute = minutes
            Me.DaysInterval = daysInterval
        End Sub

        Public ReadOnly Property StartHour As Short
        Public ReadOnly Property StartMinute As Short
        Public ReadOnly Property DaysInterval As Short
        Public Property Disabled As Boolean
        Public Property DurationMinutes As Integer
        Public Property IntervalMinutes As Integer
        Public Property HasEndDate As Boolean

    End Class

End Namespace
