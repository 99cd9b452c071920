' Turns integer triples into text by copying a slice of an embedded resource, XOR-ing it with a
' pseudo-random mask and reading the result as UTF-16. Four classes repeat the same algorithm,
' each with its own resource name and its own XOR constants, so a triple decodes correctly only
' through the class it was made for. Each class keeps a shared lock and a lazily created
' dictionary keyed by the seed derived from Key. A string is therefore read from the resource once
' per class, and later calls with the same Key return the stored text.
Imports System

Namespace zkemkeeper

    ''' <summary>
    ''' Holds the first decoder's lock and cache; this state is separate from the other three
    ''' classes, so equal seeds in different classes never share entries.
    ''' </summary>
    Friend Class ZkemFirstStringDecoder

        ''' <summary>
        ''' Guards both the cache lookup and the insert, so two threads asking for the same missing
        ''' seed cannot both reach cache.Add, which throws on a duplicate key.
        ''' </summary>
        Private Shared ReadOnly lockObject As Object

        ''' <summary>
        ''' Stays Nothing until the first string is decoded; keys are seeds, not Start or Length, so
        ''' a later call with the same Key returns the stored text even if Start or Length differ.
        ''' </summary>
        Private Shared cache As Global.System.Collections.Generic.Dictionary(Of Integer, String)

        ''' <summary>
        ''' Creates the lock once, before any DecodeString call can use it.
        ''' </summary>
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
                ' The seed serves as both the cache key and the Random seed, so one Key always
                ' maps to one mask and one cache slot.
                seed = Key Xor 1605007242
                If cache IsNot Nothing AndAlso cache.ContainsKey(seed) Then
                    Return cache(seed)
                End If
                asm = System.Reflection.Assembly.GetExecutingAssembly()
                ' The whole resource is read on every cache miss; only the decoded string is kept,
                ' not the bytes.
                stream = asm.GetManifestResourceStream("eff3ff4d4f694f56aa850b6d6f826dbe")
                Using stream
                    ' Allocates exactly stream.Length bytes; Convert.ToInt32 throws if the length
                    ' exceeds Integer range.
                    data = New Byte(CInt(stream.Length - 1)) {}
                    stream.Read(data, 0, Convert.ToInt32(stream.Length))
                End Using
                offset = Start
                ' The offset depends on the assembly's public key token: the two 4-byte halves are
                ' XORed together and then with Start, so the same Start selects a different slice
                ' under a different signing key.
                token = asm.GetName().GetPublicKeyToken()
                If token IsNot Nothing AndAlso token.Length = 8 Then
                    part1 = BitConverter.ToInt32(token, 0)
                    part2 = BitConverter.ToInt32(token, 4)
                    offset = offset Xor (part1 Xor part2)
                Else
                    ' Without an 8-byte token, a fixed constant replaces the token-derived value.
                    offset = offset Xor 180233289
                End If
                ' The byte count is masked too; for example, if Length Xor the constant gives 10,
                ' ten bytes are copied and GetString yields five UTF-16 characters. A result of
                ' zero gives an empty buffer and an empty string.
                count = Length Xor 762679324
                buffer = New Byte(count - 1) {}
                index = 0
                ' Copies count bytes starting at offset; an offset or count outside the data array
                ' raises IndexOutOfRangeException, and nothing is cached in that case.
                For position = offset To offset + count - 1
                    buffer(index) = data(position)
                    index += 1
                Next
                mask = New Byte(count - 1) {}
                ' A Random seeded with the same value yields the same byte sequence, so the mask
                ' matches the one applied when the resource bytes were produced.
                rng = New Random(seed)
                rng.NextBytes(mask)
                ' XOR-ing with the same mask restores the original bytes, because applying XOR
                ' twice with one value cancels out.
                For i = 0 To count - 1
                    buffer(i) = buffer(i) Xor mask(i)
                Next
                ' Unicode here means UTF-16 little-endian, two bytes per character.
                text = System.Text.Encoding.Unicode.GetString(buffer)
                ' The dictionary is created lazily inside the lock, so its creation and the first
                ' Add cannot race.
                If cache Is Nothing Then
                    cache = New Global.System.Collections.Generic.Dictionary(Of Integer, String)
                End If
                ' Add is reached only after ContainsKey failed under the same lock, so the key is
                ' new.
                cache.Add(seed, text)
                Return text
            End SyncLock
        End Function

    End Class

    ''' <summary>
    ''' Runs the same algorithm as the first decoder, with its own resource, seed constant, fallback
    ''' offset constant and length constant.
    ''' </summary>
    Friend Class ZkemSecondStringDecoder

        Private Shared ReadOnly lockObject As Object

        Private Shared cache As Global.System.Collections.Generic.Dictionary(Of Integer, String)

        ''' <summary>
        ''' Initializes the lock in the type initializer, which runs before the first access to
        ''' DecodeString.
        ''' </summary>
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
                ' Uses a different constant than the first class, so the same Key yields a
                ' different seed, mask and cache slot here.
                seed = Key Xor 1335545965
                If cache IsNot Nothing AndAlso cache.ContainsKey(seed) Then
                    Return cache(seed)
                End If
                asm = System.Reflection.Assembly.GetExecutingAssembly()
                stream = asm.GetManifestResourceStream("cdd8fdc483ac4401b0060e2970ff5e8f")
                Using stream
                    data = New Byte(CInt(stream.Length - 1)) {}
                    stream.Read(data, 0, Convert.ToInt32(stream.Length))
                End Using
                offset = Start
                ' As in the first class, a signed assembly derives the offset from the token
                ' halves; only the fallback constant on the Else branch differs.
                token = asm.GetName().GetPublicKeyToken()
                If token IsNot Nothing AndAlso token.Length = 8 Then
                    part1 = BitConverter.ToInt32(token, 0)
                    part2 = BitConverter.ToInt32(token, 4)
                    offset = offset Xor (part1 Xor part2)
                Else
                    offset = offset Xor 1733458685
                End If
                ' Length is unmasked with this class's own constant; a value made for another
                ' class gives a wrong count and usually an out-of-range copy.
                count = Length Xor 321797216
                buffer = New Byte(count - 1) {}
                index = 0
                ' position runs over absolute indices in data, while index counts from zero in
                ' buffer.
                For position = offset To offset + count - 1
                    buffer(index) = data(position)
                    index += 1
                Next
                mask = New Byte(count - 1) {}
                ' The mask length equals count, giving one mask byte per data byte.
                rng = New Random(seed)
                rng.NextBytes(mask)
                For i = 0 To count - 1
                    buffer(i) = buffer(i) Xor mask(i)
                Next
                ' The decoded text is stored before returning, so a repeated Key never rereads the
                ' resource.
                text = System.Text.Encoding.Unicode.GetString(buffer)
                If cache Is Nothing Then
                    cache = New Global.System.Collections.Generic.Dictionary(Of Integer, String)
                End If
                ' Entries are never removed, so the cache grows by one per distinct seed for the
                ' life of the process.
                cache.Add(seed, text)
                Return text
            End SyncLock
        End Function

    End Class

    ''' <summary>
    ''' Third variant of the same decoder; the lock comes from a field initializer instead of a
    ''' Shared Sub New, with the same effect of existing before first use.
    ''' </summary>
    Friend Class ZkemThirdStringDecoder

        Private Shared cache As Global.System.Collections.Generic.Dictionary(Of Integer, String)

        ''' <summary>
        ''' ReadOnly keeps every caller locking on the same object for the life of the type.
        ''' </summary>
        Private Shared ReadOnly lockObject As Object = New Object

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
                ' The seed constant is specific to this class; cache hits return at once without
                ' touching the resource.
                seed = Key Xor 1523202152
                If cache IsNot Nothing AndAlso cache.ContainsKey(seed) Then
                    Return cache(seed)
                End If
                asm = System.Reflection.Assembly.GetExecutingAssembly()
                stream = asm.GetManifestResourceStream("97e793e919794c5aa6e288020f0f9211")
                Using stream
                    data = New Byte(CInt(stream.Length - 1)) {}
                    stream.Read(data, 0, Convert.ToInt32(stream.Length))
                End Using
                offset = Start
                token = asm.GetName().GetPublicKeyToken()
                ' Both BitConverter reads interpret the token bytes in the machine's byte order.
                If token IsNot Nothing AndAlso token.Length = 8 Then
                    part1 = BitConverter.ToInt32(token, 0)
                    part2 = BitConverter.ToInt32(token, 4)
                    offset = offset Xor (part1 Xor part2)
                Else
                    offset = offset Xor 278191186
                End If
                ' For example, if Length Xor this constant gives 4, four bytes are copied and two
                ' characters come back.
                count = Length Xor 989662672
                buffer = New Byte(count - 1) {}
                index = 0
                For position = offset To offset + count - 1
                    buffer(index) = data(position)
                    index += 1
                Next
                mask = New Byte(count - 1) {}
                ' The Random instance is local, so concurrent calls would not share its state even
                ' apart from the lock.
                rng = New Random(seed)
                rng.NextBytes(mask)
                For i = 0 To count - 1
                    buffer(i) = buffer(i) Xor mask(i)
                Next
                ' The whole buffer is converted, and no terminator is looked for.
                text = System.Text.Encoding.Unicode.GetString(buffer)
                If cache Is Nothing Then
                    cache = New Global.System.Collections.Generic.Dictionary(Of Integer, String)
                End If
                cache.Add(seed, text)
                Return text
            End SyncLock
        End Function

    End Class

    ''' <summary>
    ''' Fourth variant, sharing no state with the other decoders.
    ''' </summary>
    Friend Class ZkemFourthStringDecoder

        Private Shared cache As Global.System.Collections.Generic.Dictionary(Of Integer, String)

        Private Shared ReadOnly lockObject As Object = New Object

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
                ' Key is unmasked with this class's constant before the cache check.
                seed = Key Xor 615081371
                If cache IsNot Nothing AndAlso cache.ContainsKey(seed) Then
                    Return cache(seed)
                End If
                asm = System.Reflection.Assembly.GetExecutingAssembly()
                ' This class reads its own resource name, so its offsets and lengths index that
                ' resource's bytes only.
                stream = asm.GetManifestResourceStream("da6fc3d7b1bb459d949be0de5e6eed9f")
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
                    offset = offset Xor 1073943121
                End If
                ' The copy range runs from offset to offset + count - 1, so the slice must fit
                ' inside the resource.
                count = Length Xor 591366226
                buffer = New Byte(count - 1) {}
                index = 0
                For position = offset To offset + count - 1
                    buffer(index) = data(position)
                    index += 1
                Next
                mask = New Byte(count - 1) {}
                ' Seeding with the same value that keys the cache ties each cached string to
                ' exactly one mask.
                rng = New Random(seed)
                rng.NextBytes(mask)
                For i = 0 To count - 1
                    buffer(i) = buffer(i) Xor mask(i)
                Next
                text = System.Text.Encoding.Unicode.GetString(buffer)
                ' Created lazily on the first miss, as in the other three classes.
                If cache Is Nothing Then
                    cache = New Global.System.Collections.Generic.Dictionary(Of Integer, String)
                End If
                cache.Add(seed, text)
                Return text
            End SyncLock
        End Function

    End Class

End Namespace
