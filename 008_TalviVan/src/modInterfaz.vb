' Turns three counters into a text key for the kind of meal or extra time an entry represents. It
' branches on pENC first, then pEPC, then pSNC.
Namespace TalviVan
Module modInterfaz
    Public Function ObtenerClaveComida(ByVal pENC As Integer, pEPC As Integer, pSNC As Integer) As String
        ' Returned empty when any counter is negative, since no branch matches a value below zero.
        Dim strClaveTipoComida As String = String.Empty

        ' Only under pENC=0 is pEPC split into 0, 1 and above 1. For example, pENC=0, pEPC=1,
        ' pSNC=3 takes the pSNC>=1 branch and gives "COMIDA EXTRA 2".
        If pENC = 0 Then
            If pEPC = 0 Then
                If pSNC = 0 Then
                    strClaveTipoComida = "COMIDA" 'Primera comida 
                ElseIf pSNC = 1 Then
                    strClaveTipoComida = "COMIDA 2"
                    'Segunda comida
                ElseIf pSNC > 1 Then
                    strClaveTipoComida = "COMIDA EXTRA 1"
                    'Tercero y demás comidas extras
                End If
            ElseIf pEPC = 1 Then
                If pSNC = 0 Then
                    strClaveTipoComida = "JORNADA EXTRA"
                    'entra por la primera vez 
                ElseIf pSNC >= 1 Then
                    strClaveTipoComida = "COMIDA EXTRA 2"
                    'Segunda ocasion que entra para acumular horas extras
                End If
            ElseIf pEPC > 1 Then
                If pSNC = 0 Then
                    strClaveTipoComida = "HORAS EXTRA 3"
                    'Primera vez que entra a la jornada extraordinaria
                ElseIf pSNC >= 1 Then
                    strClaveTipoComida = "HORAS EXTRA 4"
                    'Ocaciones despues de la primera vez
                End If
            End If
        ElseIf pENC = 1 Then
            ' With pENC=1, pEPC is split only into 0 and 1 or more, so pEPC=5 with pSNC=0 gives
            ' "COMIDA EXTRA 6".
            If pEPC = 0 Then
                If pSNC = 0 Then
                    strClaveTipoComida = "DIAADESCANSODEL"
                ElseIf pSNC >= 1 Then
                    strClaveTipoComida = "COMIDA EXTRA 5"
                End If
            ElseIf pEPC >= 1 Then
                If pSNC = 0 Then
                    strClaveTipoComida = "COMIDA EXTRA 6" 'primera entrada en jornada extra
                ElseIf pSNC >= 1 Then
                    strClaveTipoComida = "COMIDA EXTRA 8"
                End If
            End If
        ElseIf pENC > 1 Then
            ' Every pENC above 1 shares this branch. For example, pENC=4, pEPC=0, pSNC=2 returns
            ' "DIADELCUMPLEAÑOS".
            If pEPC = 0 Then
                If pSNC = 0 Then
                    strClaveTipoComida = "INCAPACIDAD"
                ElseIf pSNC >= 1 Then
                    strClaveTipoComida = "DIADELCUMPLEAÑOS"
                End If
            ElseIf pEPC >= 1 Then
                If pSNC = 0 Then
                    strClaveTipoComida = "ENERO"
                ElseIf pSNC >= 1 Then
                    strClaveTipoComida = "COMIDA EXTRA 7"
                End If
            End If
        End If

        ' A key is produced for every combination of non-negative counters, because each level
        ' covers all values from zero up.
        Return strClaveTipoComida
    End Function

End Module
End Namespace
