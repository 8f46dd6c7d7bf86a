' Shared state and helpers for editing export specifications: the current element and selection
' types, the current spec, and selected data. getSpecName settles a unique name for a spec against
' the loaded list, and saveChanges prunes empty parts, marks the current spec and writes the whole
' list to the specifications file.
Option Compare Text

Module modEvteTo

    Friend currUEelemType As clsUEElemType
    Friend currUPEselType As clsUPESelType

    Friend Const cMedClassLit As String = "Medium/Class"
    Friend selectedData As New List(Of Object)


    Friend Function specPath() As String
        Return appFamilyFolder("Export_Specifications.xml")
    End Function

    Friend currSpec As New clsUEspec

    ''' <summary>
    ''' Returns False when the user gives a blank name or cancels. A clashing name re-prompts;
    ''' entering the clashing name again removes the existing spec so this one replaces it, e.g.
    ''' typing "Club" twice when "Club" exists.
    ''' </summary>
    Friend Function getSpecName(spec As clsUEspec, Optional defName As String = "") As Boolean
        Dim newName As String

        newName = defName

        If newName = "" Then
            newName = InputBox("Enter a name for the new specification", appTitle).Trim
            If newName = "" Then Return False
        End If
        Dim exists As clsUEspec = modReadWriteProperties.UEspecList.Find(Function(ue As clsUEspec) ue.Name = newName)
        Do While exists IsNot Nothing
            newName = InputBox("A specification with this name already exists." & vbCr _
                       & "Enter a new name, or the same name to replace the existing specification, or click Cancel", appTitle, newName).Trim
            If newName = "" Then Return False
            ' Text comparison means "club" here also counts as repeating "Club".
            If newName = exists.Name Then
                modReadWriteProperties.UEspecList.Remove(exists)
                Exit Do
            End If
            exists = modReadWriteProperties.UEspecList.Find(Function(ue As clsUEspec) ue.Name = newName)
        Loop
        spec.Name = newName

        Return True
    End Function

    Friend Sub saveChanges()
        For Each spec In modReadWriteProperties.UEspecList
            spec.IsCurrent = False

            Dim idx As Integer
            idx = 0
            ' idx advances only when the item is kept, because RemoveAt shifts the next item into
            ' the same index.
            Do While idx < spec.UEElemTypeList.Count
                If spec.UEElemTypeList.Item(idx).hasSpec Then
                    idx += 1
                Else
                    spec.UEElemTypeList.RemoveAt(idx)
                End If
            Loop

            idx = 0
            Do While idx < spec.UPESelTypeList.Count
                If spec.UPESelTypeList.Item(idx).hasSelect Then
                    idx += 1
                Else
                    spec.UPESelTypeList.RemoveAt(idx)
                End If
            Loop

        Next
        ' Every spec was cleared above, so afterwards only currSpec is flagged current.
        If currSpec IsNot Nothing Then currSpec.IsCurrent = True

        exportProperties(modReadWriteProperties.UEspecList, specPath, False, False, False)
    End Sub

    Friend Sub setTPfont(tp As TabPage, bold As Boolean)
        If bold Then
            ' Adds a single "*" to mark the tab; the else branch strips every "*".
            If (Not tp.Text.Contains("*")) Then tp.Text &= "*"
        Else
            tp.Text = tp.Text.Replace("*", "")
        End If

    End Sub

End Module
