Option Strict On
Option Explicit On


Namespace My.Resources
    
    Friend Class ResourceStringDecoder
        
        Private Shared ReadOnly lockObject As Object
        
        Private Shared cache As Global.System.Collections.Generic.Dictionary(Of Integer, String)
        
        Shared Sub New()
            lockObject = New Object
        End Sub
        
        ' Retrieves the decoded string value; the first call puts the string in the cache.
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Dim seed As Integer
            Dim data As Byte()
            Dim asm As System.Reflection.Assembly
            Dim stream As System.IO.Stream
            Dim offset As Integer
            Dim token As Byte()
            Dim part1 As Integer
            Dim part2 As Integer
            Dim count As Integer
            Dim buffer As Byte()
            Dim index As Integer
            Dim position As Integer
            Dim mask As Byte()
            Dim rng As Random
            Dim i As Integer
            Dim text As String
            SyncLock lockObject
                seed = Key Xor 679941510
                If cache IsNot Nothing AndAlso cache.ContainsKey(seed) Then
                    Return cache(seed)
                End If
                asm = System.Reflection.Assembly.GetExecutingAssembly()
                stream = asm.GetManifestResourceStream("71ce37b4972340cbab2aafd7d66c29f9")
                Using stream
                    data = New Byte(CInt(stream.Length - 1)) {}
                    stream.Read(data, 0, Convert.ToInt32(stream.Length))
                End Using
                offset = Start
                token = asm.GetName().GetPublicKeyToken()
                If token IsNot Nothing AndAlso token.Length = 8 Then
                    part1 = BitConverter.ToInt32(token, 0)
                    part2 = BitConverter.ToInt32(token, 4)
                    offset = offset Xor (part1 Xor part2)
                Else
                    offset = offset Xor 1560389361
                End If
                count = Length Xor 589649088
                buffer = New Byte(count - 1) {}
                index = 0
                For position = offset To offset + count - 1
                    buffer(index) = data(position)
                    index += 1
                Next
                mask = New Byte(count - 1) {}
                rng = New Random(seed)
                rng.NextBytes(mask)
                For i = 0 To count - 1
                    buffer(i) = buffer(i) Xor mask(i)
                Next
                text = System.Text.Encoding.Unicode.GetString(buffer)
                If cache Is Nothing Then
                    cache = New Global.System.Collections.Generic.Dictionary(Of Integer, String)
                End If
                cache.Add(seed, text)
                Return text
            End SyncLock
        End Function
    End Class
End Namespace
