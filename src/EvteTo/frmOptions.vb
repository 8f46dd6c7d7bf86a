' Edits the current spec's extended-field setting, imports specifications from a text or XML file,
' and exports the field names of eight element types through clsExcelExport. Import runs
' importProperties on an emptied UEspecList, then rebuilds the earlier list and appends only the
' imported specs accepted by getSpecName.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class frmOptions
    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkExtended.Checked = currSpec.ShowExtended
    End Sub

    Private Sub chkExtended_CheckedChanged(sender As Object, e As EventArgs) Handles chkExtended.CheckedChanged
        currSpec.ShowExtended = chkExtended.Checked
    End Sub


    Private Sub cmdImportSpec_Click(sender As Object, e As EventArgs) Handles cmdImportSpec.Click
        Dim OFD As New OpenFileDialog
        OFD.Filter = "*.txt;*.xml|*.txt;*.xml"
        If OFD.ShowDialog <> DialogResult.Cancel Then
            Dim oldList As List(Of clsUEspec) = Nothing
            Try
                ' The copy is taken before clearing so that the Catch block can put the original
                ' list back if the import fails.
                oldList = New List(Of clsUEspec)(UEspecList)
                UEspecList.Clear()
                importProperties(OFD.FileName)
                Dim newList As New List(Of clsUEspec)(UEspecList)
                ' importProperties fills the shared list, so the imported specs are set aside and
                ' the earlier list is rebuilt, which puts new specs after the existing ones.
                UEspecList = New List(Of clsUEspec)(oldList)
                oldList = Nothing
                For Each spec In newList
                    ' A False result drops that spec, and the last accepted spec becomes current.
                    If getSpecName(spec,spec.Name) Then
                        UEspecList.Add(spec)
                        currSpec = spec
                    End If
                Next
                saveChanges()
            Catch ex As Exception
                ' oldList is Nothing once the rebuild above has finished, so an error after that
                ' point keeps the merged list instead of reverting.
                If oldList IsNot Nothing Then UEspecList = oldList
                MsgBox("Error reading specification -" & vbCr & ex.Message, vbExclamation, appTitle)
            End Try
            Me.Close()
            OFD = Nothing
        End If
    End Sub

    Private Sub cmdExportFieldNames_Click(sender As Object, e As EventArgs) Handles cmdExportFieldNames.Click
        Me.Cursor = Cursors.WaitCursor
        ee = New clsExcelExport("", "", False, vbTab, False)
        showFields(ee, "Competition")
        showFields(ee, "Club/School")
        showFields(ee, "Package")
        showFields(ee, "Group")
        showFields(ee, "Entrant")
        showFields(ee, "Medium")
        showFields(ee, "Class")
        showFields(ee, "Entry")
        Me.Cursor = Cursors.Default
        ee.close("", False, False, False)
    End Sub

    Private Sub showFields(ByVal ee As clsExcelExport, ByVal name As String)
        Dim fields As Dictionary(Of String, locateField)
        fields = getElemDictionary(name)
        ' The element name goes in column 1, and each shown field's "N" and "X" values follow from
        ' column 2.
        ee.setCellRC(0, 1, name)
        For Each fld In fields.Values
            If toShow(fld, "A") Then
                ee.setCellRC(0, 2, fld("N", Nothing), fld("X", Nothing))
            End If
        Next fld
    End Sub


    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub
End Class
