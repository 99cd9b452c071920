' Stand-ins for the hidden-string readers that the program calls as Reader.Method(Key, Start, Length)
' and that no file of the project holds. The readers' data is not part of the project: each stand-in
' decodes nothing and returns String.Empty. ResourceStringLoader is the reader that
' My/Resources/Resources.Designer.vb calls, so it sits in My.Resources; the rest sit in TalviVan.

Namespace TalviVan

    Friend NotInheritable Class ButtonTextLookup
        Friend Shared Function GetText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class DialogTextReader
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EmbeddedStringCache
        Friend Shared Function ExtractResourceText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EmbeddedStringDecoder
        Friend Shared Function ReadDecodedString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EmbeddedStringDecoder2
        Friend Shared Function FetchResourceText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EmbeddedStringDecoderSeven
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EmbeddedTextCache
        Friend Shared Function LookupEmbeddedString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EmbeddedTextDecoder01
        Friend Shared Function LoadCachedResourceText01(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EmbeddedTextDecoder11
        Friend Shared Function LoadCachedResourceText11(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class EncodedTextResourceReader
        Friend Shared Function ReadEncodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class HelpTextReader3
        Friend Shared Function ReadHelpText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class LabelTextLookup
        Friend Shared Function GetText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class LabelTextReader
        Friend Shared Function ReadLabelText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class LogTextReader
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ManifestTextLoader
        Friend Shared Function LoadManifestText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class MenuTextLookup
        Friend Shared Function GetText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class MenuTextReader3
        Friend Shared Function ReadMenuText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class NoticeTextReader
        Friend Shared Function ReadNoticeText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceDecoder10
        Friend Shared Function DecryptResource10(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceDecoder11
        Friend Shared Function DecryptResource11(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceDecoder13
        Friend Shared Function DecryptResource13(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceDecoder4
        Friend Shared Function DecryptResource4(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceDecoder5
        Friend Shared Function DecryptResource5(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceDecoder9
        Friend Shared Function DecryptResource9(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringBank
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
        Friend Shared Function ResolveText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder
        Friend Shared Function DecodeResource(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder022
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder052
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder072
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder15
        Friend Shared Function ReadEmbeddedString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder3
        Friend Shared Function DecodeResource(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder42
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder5
        Friend Shared Function DecodeResource(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder52
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder7
        Friend Shared Function DecodeResource(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder82
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder9
        Friend Shared Function DecodeResource(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoder92
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoderFive
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoderFour
        Friend Shared Function DecodeResourceString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringDecoderTen
        Friend Shared Function DecodeResourceString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringHolder
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringKeeper
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringLedger
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringLibrary
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringLoaderFive
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringLoaderFour
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringLoaderSix
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringLoaderTen
        Friend Shared Function DecodeString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringPool
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringsFour
        Friend Shared Function ResolveFourthString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringStore
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringTableFourteen
        Friend Shared Function DecodeText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringTableThree
        Friend Shared Function DecodeText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringTableTwelve
        Friend Shared Function DecodeText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceStringVault
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceTextDecoder3
        Friend Shared Function FetchEmbeddedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceTextLookup
        Friend Shared Function GetDecryptedValue(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ResourceTextReader4
        Friend Shared Function ReadEmbeddedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class StringDecoder06
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class StringDecoderFive
        Friend Shared Function DecodeResourceString(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class TempoTextLoader
        Friend Shared Function LoadTempoText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class TextResourceReader
        Friend Shared Function GetDecodedText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class TextResourceTable
        Friend Shared Function ReadTableText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class TooltipStringDecoder
        Friend Shared Function Decode(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ToolTipTextReader2
        Friend Shared Function DecodeToolTipText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class ToolTipTextReader3
        Friend Shared Function ReadToolTipText(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class XorResourceReader
        Friend Shared Function ReadXorResource(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

End Namespace

Namespace My.Resources

    Friend NotInheritable Class ResourceStringLoader
        Friend Shared Function DecodeResource(ByVal Key As Integer, ByVal Start As Integer, ByVal Length As Integer) As String
            Return String.Empty
        End Function
    End Class

End Namespace
