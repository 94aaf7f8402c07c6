' Turns the trigger rows selected in the events grid into event conditions and maps between ACSI
' system type codes and the entries of the lbAcsiType list box. Condition generation runs only
' while the device object is in event-manager edit mode. It either adds one condition per row or
' joins all codes into a single OR or AND expression. Type mapping compares list entries with the
' tag constants after BrandText, so both conversions depend on the list holding the branded forms
' of those tags.
Imports MELDAREL_Classes_v9.Classes
Imports MELDAREL_Classes_v9.Classes.OpenStructure


Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' List entries are matched against BrandText of these tags, not the raw strings; TAG_ANY marks
    ''' the entry for no specific system type.
    ''' </summary>
    Private Const TAG_ANY As String = "<any>"
    Private Const TAG_MPS8Z As String = "MPS8Z"
    Private Const TAG_MPS8Zplus As String = "MPS8Z+"
    Private Const TAG_VAP1 As String = "VAP1"

    Private Sub RunAutoConditionGenerator(mode As Byte)
        Dim cc As String = String.Empty

        If neo Is Nothing Then Exit Sub
        ' Nothing is generated unless edit mode is on and at least one grid row is selected.
        If neo.EventManagerEditModeActive = False OrElse datagridTriggers.SelectedRows Is Nothing OrElse datagridTriggers.SelectedRows.Count = 0 Then Exit Sub

        ' Generate condition
        Select Case mode
            ' Rows are visited from the last SelectedRows index down to 0, so conditions are added
            ' in that reverse order.
            Case 1 ' All AND
                For i As Integer = datagridTriggers.SelectedRows.Count - 1 To 0 Step -1
                    neo.foSetAddCondition(datagridTriggers.SelectedRows(i).Cells(colTriggerCode.Index).Value, datagridTriggers.SelectedRows(i).Cells(colTriggerName.Index).Value,
                                          datagridTriggers.SelectedRows(i).Cells(colTriggerDesc.Index).Value, True)
                Next
            Case 2 ' All OR
                ' Example: SelectedRows(1) has code T2 and SelectedRows(0) has T1, giving "T2|T1".
                For i As Integer = datagridTriggers.SelectedRows.Count - 1 To 0 Step -1
                    cc += datagridTriggers.SelectedRows(i).Cells(colTriggerCode.Index).Value
                    If (i > 0) Then cc += "|"
                Next
                ' Parentheses are added only when the wrapped text stays under 64 characters:
                ' "T2|T1" has 5 + 2 = 7, so it becomes "(T2|T1)", while a 62-character join stays
                ' bare.
                If (cc.Length + 2 < 64) Then
                    cc = "(" & cc & ")"
                End If
                ' The description reuses the code with each "|" spelled out, for example "(T2 OR
                ' T1)".
                neo.foSetAddCondition(cc, "Auto OR condition", cc.Replace("|", " OR "), True)
            ' Same as mode 2 but joins with "&"; any mode other than 1 to 3 adds nothing.
            Case 3
                For i As Integer = datagridTriggers.SelectedRows.Count - 1 To 0 Step -1
                    cc += datagridTriggers.SelectedRows(i).Cells(colTriggerCode.Index).Value
                    If (i > 0) Then cc += "&"
                Next
                If (cc.Length + 2 < 64) Then
                    cc = "(" & cc & ")"
                End If
                neo.foSetAddCondition(cc, "Auto AND condition", cc.Replace("&", " AND "), True)
        End Select
    End Sub

    Private Function FormEditionEnabled() As Boolean
        Dim tmp = False
        ' Or with a local that is always False leaves the edit-mode flag unchanged, so this
        ' returns the flag itself.
        Return (neo.EventManagerEditModeActive Or tmp)
    End Function

    ''' <summary>
    ''' Entry text is compared exactly with the branded tag constants. An index outside the list, such as -1
    ''' with no selection, or any other entry yields NONE.
    ''' </summary>
    Private Function ConvertListBoxIndexToAcsiType(index As Integer) As Byte
        Dim tmp As Byte = OpenStructure.ACSI_SYSTEM_TYPE.NONE
        If index < 0 Or index >= lbAcsiType.Items.Count Then Return OpenStructure.ACSI_SYSTEM_TYPE.NONE
        If lbAcsiType.Items.Item(index) = BrandText(TAG_MPS8Z) Then
            tmp = OpenStructure.ACSI_SYSTEM_TYPE.MPS8Z_NEO
        ElseIf lbAcsiType.Items.Item(index) = BrandText(TAG_MPS8Zplus) Then
            tmp = OpenStructure.ACSI_SYSTEM_TYPE.MPS8Z_NEOPLUS
        ElseIf lbAcsiType.Items.Item(index) = BrandText(TAG_VAP1) Then
            tmp = OpenStructure.ACSI_SYSTEM_TYPE.VAP1
        Else
            tmp = OpenStructure.ACSI_SYSTEM_TYPE.NONE
        End If
        Return tmp
    End Function

    Private Function ConvertAcsiTypeToListBoxIndex(type As Byte) As Integer
        Dim tagName As String = TAG_ANY
        Dim index As Integer = 0

        ' Any type code other than the three known ones maps to the TAG_ANY entry.
        If type = ACSI_SYSTEM_TYPE.MPS8Z_NEO Then
            tagName = TAG_MPS8Z
        ElseIf type = ACSI_SYSTEM_TYPE.MPS8Z_NEOPLUS Then
            tagName = TAG_MPS8Zplus
        ElseIf type = ACSI_SYSTEM_TYPE.VAP1 Then
            tagName = TAG_VAP1
        Else
            tagName = TAG_ANY
        End If

        ' Loop to find the index
        For i As Integer = 0 To lbAcsiType.Items.Count - 1
            If lbAcsiType.Items.Item(i) = BrandText(tagName) Then
                index = i
                Exit For
            End If
        Next

        ' If no entry matches, index 0 is returned; an index found for the "<any>" entry converts
        ' back to NONE, since it matches no system tag.
        Return index
    End Function
End Class
