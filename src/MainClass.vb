Namespace CitrixQLDLL

    ''' <summary>
    ''' The XML protocol's ctx1 password encoding, used for the Password element of the requests
    ''' and for ClearPassword in the connection file.
    ''' </summary>
    Public Class MainClass

        ''' <summary>
        ''' Each byte of the text's UTF-16LE form is XORed with the previous encoded byte and &amp;HA5,
        ''' and written as two capital letters: "A" plus its high nibble, then "A" plus its low one.
        ''' </summary>
        Public Function Process(ByVal text As String) As String
            Dim result As New System.Text.StringBuilder()
            Dim prev As Integer = 0
            For Each b As Byte In System.Text.Encoding.Unicode.GetBytes(text)
                prev = b Xor prev Xor &HA5
                result.Append(Chr(Asc("A") + (prev >> 4))).Append(Chr(Asc("A") + (prev And &HF)))
            Next
            Return result.ToString()
        End Function
    End Class
End Namespace
