''' <summary>
''' Shared wrappers that expose single String operations and return their results directly; the
''' Boolean wrappers pass through Contains, EndsWith, StartsWith and ordinal Equals unchanged.
''' stringlength uses VB Len, which returns 0 for Nothing. The other wrappers call instance methods,
''' so a Nothing string throws NullReferenceException. stringremove keeps only the characters before
''' intStartIndex: "abcdef" with 2 gives "ab". stringsubstring keeps the part from that index:
''' "abcdef" with 2 gives "cdef". stringinsert places strVal at intInsertChar. The index wrappers
''' return -1 when the character is absent. Out-of-range indexes throw ArgumentOutOfRangeException.
''' </summary>
Public Class stringfunctions
    Public Shared Function stringlength(strVal As String) As Integer
        stringlength = Len(strVal)
    End Function
    Public Shared Function stringtoupper(strVal As String) As String
        stringtoupper = strVal.ToUpper
    End Function
    Public Shared Function stringtolower(strVal As String) As String
        stringtolower = strVal.ToLower
    End Function
    Public Shared Function stringcontains(strVal As String, strContains As String) As Boolean
        If strVal.Contains(strContains) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function stringendswith(strVal As String, strEndswith As String) As Boolean
        If strVal.EndsWith(strEndswith) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function stringstartswith(strVal As String, strstartswith As String) As Boolean
        If strVal.StartsWith(strstartswith) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function stringequals(strString As String, strSpecial As String) As Boolean
        If strString.Equals(strSpecial) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Function stringgethashcode(strString As String) As Integer
        stringgethashcode = strString.GetHashCode
    End Function
    Public Shared Function stringinsert(strString As String, strVal As String, intInsertChar As Integer) As String
        stringinsert = strString.Insert(intInsertChar, strVal)
    End Function
    Public Shared Function stringremove(strString As String, intStartIndex As Integer) As String
        stringremove = strString.Remove(intStartIndex)
    End Function
    Public Shared Function stringreplace(strString As String, chrOldChar As Char, chrNewChar As Char) As String
        stringreplace = strString.Replace(chrOldChar, chrNewChar)
    End Function
    Public Shared Function stringsubstring(strString As String, intStartIndex As Integer) As String
        stringsubstring = strString.Substring(intStartIndex)
    End Function
    Public Shared Function stringtrim(strString As String) As String
        stringtrim = strString.Trim()
    End Function
    Public Shared Function stringlastindexof(strString As String, charChar As Char) As Integer
        stringlastindexof = strString.LastIndexOf(charChar)
    End Function
    Public Shared Function stringindexof(strString As String, charChar As Char) As Integer
        stringindexof = strString.IndexOf(charChar)
    End Function
    Public Shared Function stringtrimend(strString As String) As String
        stringtrimend = strString.TrimEnd()
    End Function
    Public Shared Function stringtrimstart(strString As String) As String
        stringtrimstart = strString.TrimStart()
    End Function
End Class
