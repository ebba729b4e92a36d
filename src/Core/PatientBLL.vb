Public Class PatientBLL
    Const StoredWidth As Integer = 10

    ''' <summary>The patient number as stored: upper case, and an all-digit entry padded with zeros to the stored width.</summary>
    Public Function PatientNumberConvert(ByVal typed As String) As String
        typed = typed.ToUpperInvariant()
        If typed <> "" AndAlso typed.All(AddressOf Char.IsDigit) Then typed = typed.PadLeft(StoredWidth, "0"c)
        Return typed
    End Function
End Class
