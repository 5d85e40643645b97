' Recolors a Windows Forms screen from a color table saved as XML. SetFormStyle runs three steps
' in order: MontarBibliotecaCores builds one template instance per supported control type,
' CarregarListaObjetosTela walks the form and collects its controls and tool strip items into
' allObjetos, and LerBibliotecaObjetoCores loads colors into the templates and then calls
' PintarObjetos. PintarObjetos copies each template's colors onto every collected object of
' exactly the same type. The module-level lists and the grid tag are shared state, so the steps
' depend on that call order.
Imports System.IO

Module FormStyle

    ''' <summary>
    ''' Flat list of the form, its nested controls and tool strip items, filled by FindControl in
    ''' visit order.
    ''' </summary>
    Public allObjetos As New List(Of Object)
    ''' <summary>
    ''' Template objects that are never shown and only hold BackColor and ForeColor for their type;
    ''' they are matched to XML rows and to screen objects by full type name.
    ''' </summary>
    Public BibliotecaObjetoCores As New List(Of Object)

    ''' <summary>
    ''' Color name for alternating grid rows; it keeps its value across calls, so a blank or DBNull
    ''' cell leaves the previous tag in force.
    ''' </summary>
    Private DataGridView1_Tag As String = ""

    Public Sub SetFormStyle(ByRef aForm As Form)

        ' White lasts only when the XML file is missing, because PintarObjetos otherwise
        ' overwrites it with the Form template's color.
        aForm.BackColor = Color.White

        MontarBibliotecaCores()

        allObjetos.Clear()

        '8 ... CONTROLE DINAMICO
        CarregarListaObjetosTela(aForm)

        LerBibliotecaObjetoCores(aForm)


    End Sub

    Public Sub LerBibliotecaObjetoCores(ByRef aForm As Form)

        If File.Exists("C:\Temp\BibliotecaObjetoCores.XML") = True Then

            Dim DS As New DataSet
            ' The XML must yield at least one table, and its first table must have Objeto,
            ' BackColor and ForeColor columns; DataGridView1_Tag is read only on a DataGridView
            ' row.
            DS.ReadXml("C:\Temp\BibliotecaObjetoCores.XML")

            Dim DT As DataTable
            DT = DS.Tables.Item(0)



            For i = 0 To BibliotecaObjetoCores.Count - 1

                For ii = 0 To DT.Rows.Count - 1

                    ' Objeto holds a full type name, for example System.Windows.Forms.Button.
                    If BibliotecaObjetoCores.Item(i).GetType.ToString = DT.Rows(ii).Item("Objeto").ToString Then

                        ' The cells hold ARGB integers, for example -16777216 gives opaque black.
                        ' A template with no matching row keeps the colors it had when it was
                        ' created, and those colors are still painted.
                        BibliotecaObjetoCores.Item(i).BackColor = Color.FromArgb(Val(DT.Rows(ii).Item("BackColor")))
                        BibliotecaObjetoCores.Item(i).ForeColor = Color.FromArgb(Val(DT.Rows(ii).Item("ForeColor")))

                        If BibliotecaObjetoCores.Item(i).GetType.ToString = "System.Windows.Forms.DataGridView" Then

                            If IsDBNull(DT.Rows(ii).Item("DataGridView1_Tag")) = False Then

                                DataGridView1_Tag = DT.Rows(ii).Item("DataGridView1_Tag")

                            End If

                        End If
                        ' Only the first row for a type counts, so later duplicate rows are
                        ' ignored.
                        Exit For
                    End If

                Next

            Next

            ' Painting happens only when the file exists.
            PintarObjetos(aForm)


        End If

    End Sub

    Public Sub MontarBibliotecaCores()


        For Each obj As Object In BibliotecaObjetoCores
            ' Templates from an earlier call are disposed before the list is rebuilt.
            If TypeOf obj Is IDisposable Then DirectCast(obj, IDisposable).Dispose()
        Next

        BibliotecaObjetoCores.Clear()

        BibliotecaObjetoCores.Add(New Form)

        BibliotecaObjetoCores.Add(New ToolStripButton)
        ' ToolStripButton is listed twice, so matching buttons are painted twice with the same
        ' row's colors.
        BibliotecaObjetoCores.Add(New ToolStripButton)
        BibliotecaObjetoCores.Add(New ToolStripDropDownButton)
        BibliotecaObjetoCores.Add(New ToolStripSplitButton)
        BibliotecaObjetoCores.Add(New ToolStripMenuItem)
        BibliotecaObjetoCores.Add(New ToolStripSeparator)
        BibliotecaObjetoCores.Add(New ToolStripLabel)
        BibliotecaObjetoCores.Add(New ToolStripTextBox)
        BibliotecaObjetoCores.Add(New ToolStripComboBox)

        BibliotecaObjetoCores.Add(New Label)
        BibliotecaObjetoCores.Add(New ComboBox)
        BibliotecaObjetoCores.Add(New DateTimePicker)
        BibliotecaObjetoCores.Add(New TextBox)
        BibliotecaObjetoCores.Add(New Panel)
        BibliotecaObjetoCores.Add(New ListView)
        BibliotecaObjetoCores.Add(New CheckBox)
        BibliotecaObjetoCores.Add(New GroupBox)
        BibliotecaObjetoCores.Add(New RadioButton)
        BibliotecaObjetoCores.Add(New MaskedTextBox)
        BibliotecaObjetoCores.Add(New DataGridView)
        BibliotecaObjetoCores.Add(New Button)
        BibliotecaObjetoCores.Add(New StatusStrip)
        BibliotecaObjetoCores.Add(New ToolStripStatusLabel)

    End Sub

    Public Sub CarregarListaObjetosTela(ByRef aForm As Form)

        allObjetos.Clear()

        ' Errors during the walk are discarded, so allObjetos may hold only the objects collected
        ' before the failure.
        Try

            FindControl(allObjetos, aForm)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Adds parent and then recurses depth-first: a ToolStrip and its subclasses go into Items, a
    ''' drop-down button or menu item goes into its DropDown items, the listed leaf item types stop,
    ''' and anything else must expose Controls.
    ''' </summary>
    Private Function FindControl(ByRef list As List(Of Object), parent As Object) As List(Of Object)

        If parent Is Nothing Then
            Return list
        End If

        Try

            If allObjetos.Contains(parent.name) Then Return list

            ' Separators are never collected, so they are never painted.
            If parent.GetType.ToString = "System.Windows.Forms.ToolStripSeparator" Then Return list

            list.Add(parent)

            Debug.Print(parent.Name & "  ->  " & parent.GetType.ToString & vbNewLine)

            If TypeOf parent Is ToolStrip Then

                Dim mParent As New ToolStrip
                mParent = parent

                For Each item As ToolStripItem In mParent.Items
                    FindControl(list, item)
                Next

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripDropDownButton" Then

                Dim mParent As New ToolStripDropDownMenu
                mParent = parent.DropDown

                For Each item As ToolStripItem In mParent.Items
                    FindControl(list, item)
                Next

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripButton" Then

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripComboBox" Then

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripDropDownItem" Then

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripLabel" Then

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripStatusLabel" Then

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripProgressBar" Then

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripMenuItem" Then

                Dim mParent As New ToolStripDropDownMenu
                mParent = parent.DropDown

                For Each item As ToolStripItem In mParent.Items
                    FindControl(list, item)
                Next

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripSplitButton" Then

            ElseIf parent.GetType.ToString = "System.Windows.Forms.ToolStripTextBox" Then

            Else

                For Each ctl As Control In parent.Controls

                    FindControl(list, ctl)

                Next


            End If


        Catch ex As Exception
            ' The message box reports the failing object and processing continues with its
            ' siblings.
            MsgBox(parent.Name & "  ->  " & parent.GetType.ToString & " - " & ex.Message)
        End Try

        Return list

    End Function

    Public Sub PintarObjetos(ByRef aForm As Form)

        For p0 = 0 To BibliotecaObjetoCores.Count - 1

            ' The form's own color is set here because aForm is usually a derived type, which the
            ' exact type-name match below would not catch.
            If BibliotecaObjetoCores.Item(p0).GetType.ToString = "System.Windows.Forms.Form" Then
                aForm.BackColor = BibliotecaObjetoCores.Item(p0).BackColor
            End If

            For p2 = 0 To allObjetos.Count - 1

                ' The comparison uses exact full type names, so subclasses such as MenuStrip do
                ' not take the ToolStrip colors.
                If allObjetos.Item(p2).GetType.ToString = BibliotecaObjetoCores.Item(p0).GetType.ToString Then

                    Try
                        allObjetos.Item(p2).BackColor = BibliotecaObjetoCores.Item(p0).BackColor
                        allObjetos.Item(p2).ForeColor = BibliotecaObjetoCores.Item(p0).ForeColor

                        If allObjetos.Item(p2).GetType.ToString = "System.Windows.Forms.DataGridView" Then

                            If Not DataGridView1_Tag.Trim.Length = 0 Then

                                Dim rowsStyle As New DataGridViewCellStyle

                                ' Any other non-blank tag still assigns a new style, with no
                                ' BackColor set.
                                If DataGridView1_Tag = "AZUL" Then
                                    rowsStyle.BackColor = Color.FromArgb(216, 228, 248)
                                ElseIf DataGridView1_Tag = "VERMELHO" Then
                                    rowsStyle.BackColor = Color.FromArgb(244, 164, 164)
                                ElseIf DataGridView1_Tag = "VERDE" Then
                                    DataGridView1_Tag = "VERDE"
                                    rowsStyle.BackColor = Color.FromArgb(214, 242, 165)
                                End If

                                allObjetos.Item(p2).AlternatingRowsDefaultCellStyle = rowsStyle

                            End If

                        End If


                    Catch ex As Exception
                        ' One object's failure does not stop painting the rest.
                        MsgBox(ex.Message & " - " & allObjetos.Item(p2).name)
                    End Try

                End If


            Next

        Next

    End Sub

End Module
