''' <summary>
''' Builds a search filter by appending conditions to the shared text mycriteria, with argcount
''' counting the conditions added so far. Each routine joins a condition with " and " only when
''' argcount is above zero, so the caller must reset both values before starting a new filter.
''' addwherequotes only escapes a value and changes neither.
''' </summary>
Module addto
    Public Sub AddToWhere(ByVal FieldValue As Object, ByVal FieldName As String)
        If FieldValue <> "" And FieldValue <> Nothing Then
            If argcount > 0 Then mycriteria = mycriteria & " and "
            ' Prefix match: a value of Sm with field Name gives Name like "Sm%". Embedded double
            ' quotes are doubled.
            mycriteria = mycriteria & FieldName & " like " & Chr(34) & Replace(CStr(FieldValue), Chr(34), Chr(34) & Chr(34)) & "%" & Chr(34)
            argcount = argcount + 1
        End If
    End Sub

    Public Sub AddToAny(ByVal FieldValue As Object, ByVal FieldName As String)
        If FieldValue <> "" And FieldValue <> Nothing Then
            If argcount > 0 Then mycriteria = mycriteria & " and "
            ' Contains match, with % on both sides.
            mycriteria = mycriteria & FieldName & " like " & Chr(34) + "%" & Replace(CStr(FieldValue), Chr(34), Chr(34) & Chr(34)) & "%" & Chr(34)
            argcount = argcount + 1
        End If
    End Sub

    Public Sub AddTonum(ByVal FieldValue As Object, ByVal FieldName As String)
        If FieldValue IsNot Nothing AndAlso CStr(FieldValue) <> "" Then
            ' Throws before anything is appended, so the filter stays unchanged.
            If Not IsNumeric(FieldValue) Then Throw New ArgumentException("Value is not a number.", "FieldValue")
            If argcount > 0 Then mycriteria = mycriteria & " and "
            mycriteria = mycriteria & FieldName & " = " & FieldValue
            argcount = argcount + 1
        End If
    End Sub

    Public Sub AddToexact(ByVal FieldValue As Object, ByVal FieldName As String)

        ' Whitespace-only values are skipped, but the untrimmed value is written.
        If (FieldValue <> Nothing) And (Trim(FieldValue) <> "") Then
            If argcount > 0 Then mycriteria = mycriteria & " and "
            mycriteria = mycriteria & FieldName & " = '" & Replace(CStr(FieldValue), "'", "''") & "'"
            argcount = argcount + 1
        End If
    End Sub

    Public Sub AddTobool(ByVal FieldValue As Object, ByVal FieldName As String)
        ' This routine has no empty check, so it always adds a condition.
        If argcount > 0 Then mycriteria = mycriteria & " and "
        mycriteria = mycriteria & FieldName & " = " & FieldValue
        argcount = argcount + 1
    End Sub

    Function addwherequotes(ByVal stringin) As String
        Dim instring = stringin
        'check for empty Input and if so return empty string
        If stringin = "" Or IsNothing(stringin) Then Return ""
        ' Doubles each single quote, so O'Neil becomes O''Neil.
        If InStr(1, stringin, "'") > 0 Then instring = Replace(instring, "'", "''")
        Return instring
    End Function

End Module
