Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL

        ' The stored patient number: trimmed, upper-cased, and digits alone padded with zeros to the field's 10 characters.
        Public Function PatientNumberConvert(text As String) As String
            Dim number As String = text.Trim().ToUpperInvariant()
            If number.Length > 0 AndAlso number.All(AddressOf Char.IsDigit) Then
                number = number.PadLeft(10, "0"c)
            End If
            Return number
        End Function

    End Class
End Namespace
