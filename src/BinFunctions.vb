Namespace Bin

    Public Module BinFunctions

        ''' <summary>
        ''' True when s is not empty and every character is a hex digit, so "0aF9" passes and "",
        ''' "12G4" or "&amp;HFF" do not.
        ''' </summary>
        Public Function isHex(ByVal s As String) As Boolean
            If String.IsNullOrEmpty(s) Then Return False
            For Each ch As Char In s
                If Not Uri.IsHexDigit(ch) Then Return False
            Next
            Return True
        End Function

    End Module

End Namespace
