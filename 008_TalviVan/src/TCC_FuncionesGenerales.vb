Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.ComponentModel

Imports ExcelDataReader

Namespace TalviVan
Public Class TCC_FuncionesGenerales
    Public tokenCliente As String = String.Empty
    Public jwt_loginToken As String = String.Empty

    Public idAccMovil_inactivar As Integer

    Public Function toDatatable_CTCTerminales(list As List(Of CTCTerminales)) As DataTable

        Dim dt As New DataTable(GetType(CTCTerminales).Name)
        Dim Props As System.Reflection.PropertyInfo() = GetType(CTCTerminales).GetProperties(System.Reflection.BindingFlags.[Public] Or System.Reflection.BindingFlags.Instance)
        For Each prop As System.Reflection.PropertyInfo In Props
            Dim type = prop.PropertyType

            If (type.IsGenericType AndAlso type.GetGenericTypeDefinition().Equals(GetType(Nullable(Of)))) Then
                type = (New NullableConverter(type)).UnderlyingType
            End If

            dt.Columns.Add(prop.Name, type)
        Next
        For Each item As CTCTerminales In list
            Dim values(Props.Length - 1) As Object
            For i As Integer = 0 To Props.Length - 1
                'inserting property values to datatable rows
                values(i) = Props(i).GetValue(item, Nothing)
            Next
            dt.Rows.Add(values)
        Next
        Return dt
    End Function

#Region "Funciones para encriptacion y contraseña"
    Public contrasenaGenerada As String
    Function EncriptaClave(Pasword As String) As String
        Dim sComb As String = String.Empty

        For i = 0 To Pasword.Length - 1
            'Obtiene el caracter a evaluar
            Dim car As Char = Convert.ToChar(Pasword.Substring(i, 1))
            ' si es un numero
            If Char.IsNumber(car) Then
                sComb &= Asc(car).ToString
            ElseIf Char.IsLetter(car) Then
                sComb &= Asc(car).ToString
            Else 'si es símbolo
                sComb &= Asc(car).ToString
            End If

        Next
        'Si la cadena es menor a 36
        If sComb.Length < 36 Then
            While sComb.Length < 36
                sComb &= "1"
            End While
        End If
        'OBTIENE LOS DOS NÚMEROS DE LA FORMULA BASE
        Dim dosairana As Int64 = Convert.ToInt64(sComb.Substring(18, 18))
        Dim primerairana As Int64 = Convert.ToInt64(sComb.Substring(0, 18))

        'OBTIENE EL RESULTADO DE LA FORMULA BASE ENTRE DOS
        Dim resultadoAiranaEntreDos As Int64 = (primerairana + dosairana) >> 1

        Dim hash() As Byte
        Using algo As MD5 = MD5.Create()
            hash = algo.ComputeHash(System.Text.Encoding.UTF8.GetBytes(resultadoAiranaEntreDos.ToString()))
        End Using
        'la clave en strin hexadecimal
        Dim hex As New StringBuilder
        For i = 0 To hash.Length - 1
            hex.Append(hash(i).ToString("x2"))
        Next
        Return hex.ToString
    End Function

    Public Shared Function EncriptaClaveSQL(Password As String) As String
        If Password IsNot Nothing Then
            'Clave para el cifrado (puede ser cualquier cosa, solo pedir al usuario que la escriba y guardarla en una variable de memoria)
            Dim clv As String = My.Settings.ClaveCifradoSQL

            'Obtenemos un array de bytes a partir de las cadenas
            Dim bytesAEncriptar As Byte() = Encoding.UTF8.GetBytes(Password)
            Dim bytesClv As Byte() = Encoding.UTF8.GetBytes(clv)

            'La clave se cifra con SHA256, produciendo un array de 32 bytes no vulnerable con ataques 
            'por colisión (usando MD5, el array seria de 16 bytes vulnerable con colisiones)
            bytesClv = SHA256.Create().ComputeHash(bytesClv)

            'Y pasamos los bytes a cifrar y la clave al método EncriptarBytes, y el resultado lo convertimos 
            'a una cadena Base64 para que se pueda guardar fácilmente en la base de datos
            Return Convert.ToBase64String(EncriptarBytes(bytesAEncriptar, bytesClv))
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function Decrypt(Password As String) As String
        If Password IsNot Nothing Then
            'La clave para el cifrado deberia ser la misma que la usada para encriptar
            Dim clv As String = My.Settings.ClaveCifradoSQL

            'Obtenemos un array de bytes a partir de la cadena cifrada y de la clave
            Dim bytesEncriptados As Byte() = Convert.FromBase64String(Password)
            Dim bytesClv As Byte() = Encoding.UTF8.GetBytes(clv)

            'Volvemos a pasar la clave usando SHA256 para conseguir un array de bytes que puede ser usado 
            'en el algoritmo de cifrado (esto es porque en el metodo encriptarBytes pasamos la clave por
            'este proceso)
            bytesClv = SHA256.Create().ComputeHash(bytesClv)

            'Desencriptamos los bytes encriptados usando la clave ya procesada
            Dim bytesDesencriptados = DesencriptarBytes(bytesEncriptados, bytesClv)

            'Y con los bytes desencriptados creamos un objeto String con UTF8 para que nos muestre
            'la contraseña original
            Return Encoding.UTF8.GetString(bytesDesencriptados)
        Else
            Return Nothing
        End If
    End Function

    Private Shared Function DesencriptarBytes(bytesDesEncriptar As Byte(), bytesClv As Byte()) As Byte()
        'Este metodo es para descencriptar, hay que pasarle como array de bytes los datos a 
        'desencriptar y la clave

        Dim datosDesencriptados As Byte() = Nothing

        'El vector para el cifrado DEBE SER IGUAL EN ENCRIPTACION Y DESENCRIPTACION (puede ser cualquier cosa)
        Dim vector As Byte() = New Byte() {1, 2, 3, 4, 5, 6, 7, 8}

        'Declaramos el MemoryStream donde descifraremos lo cifrado
        Using ms As New MemoryStream()
            'Instanciamos el algoritmo Rijndael (AES)
            Using alg As New RijndaelManaged()
                'Creamos un generador de claves privadas seguras usando la clave y un
                'numero de iteraciones que en este caso son 1000
                Dim generador = New Rfc2898DeriveBytes(bytesClv, vector, 1000)

                'Le pasamos las claves al algoritmo de cifrado
                alg.KeySize = 256 '256 bits
                alg.BlockSize = 128 '128 bits
                alg.Key = generador.GetBytes(CInt(alg.KeySize / 8))
                'Aquí le pasamos el número de bytes que se generaron con GetBytes
                alg.IV = generador.GetBytes(CInt(alg.BlockSize / 8))

                'Deciframos el archivo usando Cipher Block Chaining (CBC)
                alg.Mode = CipherMode.CBC

                'Usamos CryptoStream para desencriptar guardando en el MemoryStream
                Using cs As New CryptoStream(ms, alg.CreateDecryptor(), CryptoStreamMode.Write)
                    'Escribimos los bytes desencriptados en el MemoryStream usando CryptoStream
                    cs.Write(bytesDesEncriptar, 0, bytesDesEncriptar.Length)
                    cs.Close()
                End Using

                'Convertimos y devolvemos los datos desencriptados
                datosDesencriptados = ms.ToArray()
            End Using
        End Using

        Return datosDesencriptados
    End Function

    Private Shared Function EncriptarBytes(bytesEncriptar As Byte(), bytesClv As Byte()) As Byte()
        'Este metodo es para encriptar, hay que pasarle como array de bytes los datos a 
        'encriptar y la clave

        Dim datosEncriptados As Byte() = Nothing

        'El vector para el cifrado puede ser cualquier cosa
        Dim vector As Byte() = New Byte() {1, 2, 3, 4, 5, 6, 7, 8}

        'Declaracion del MemorySteam donde cifraremos los datos
        Using ms As New MemoryStream()
            'Instanciamos el algoritmo Rijndael (AES)
            Using alg As New RijndaelManaged()
                'Creamos un generador de claves privadas seguras usando la clave y un
                'numero de iteraciones que en este caso son 1000
                Dim generador = New Rfc2898DeriveBytes(bytesClv, vector, 1000)

                'Le pasamos las claves al algoritmo de cifrado
                alg.KeySize = 256 '256 bits
                alg.BlockSize = 128 '128 bits
                alg.Key = generador.GetBytes(CInt(alg.KeySize / 8))
                'Aquí le pasamos el número de bytes que se generaron con GetBytes
                alg.IV = generador.GetBytes(CInt(alg.BlockSize / 8))

                'Ciframos el archivo usando Cipher Block Chaining (CBC)
                alg.Mode = CipherMode.CBC

                'Usamos CryptoStream para encriptar guardando en el MemoryStream
                Using cs As New CryptoStream(ms, alg.CreateEncryptor(), CryptoStreamMode.Write)
                    'Escribimos los bytes encriptados en el MemoryStream usando CryptoStream
                    cs.Write(bytesEncriptar, 0, bytesEncriptar.Length)
                    cs.Close()
                End Using

                'Convertimos y devolvemos los datos encriptados
                datosEncriptados = ms.ToArray()
            End Using
        End Using

        Return datosEncriptados
    End Function
    Public Function ValidarEmail(ByVal email As String) As Boolean
        If String.IsNullOrWhiteSpace(email) Then Return False

        Return Regex.IsMatch(email, "\A[\w!#$%&'*+\-/=?\^_`{|}~]+(\.[\w!#$%&'*+\-/=?\^_`{|}~]+)*@((([\-\w]+\.)+[a-zA-Z]{2,})|(([0-9]{1,3}\.){3}[0-9]{1,3}))\z")

    End Function
    Public Class PasswordOptions
        Public Property RequiredLength As Integer
        Public Property RequiredUniqueChars As Integer
        Public Property RequireDigit As Boolean
        Public Property RequireLowercase As Boolean
        Public Property RequireNonAlphanumeric As Boolean
        Public Property RequireUppercase As Boolean
    End Class

    Private Shared Function SiguienteAleatorio(minimo As Integer, maximo As Integer) As Integer
        If maximo <= minimo Then Return minimo
        Dim bytes(3) As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(bytes)
        End Using
        Return minimo + CInt(BitConverter.ToUInt32(bytes, 0) Mod CUInt(maximo - minimo))
    End Function

    Public Function GenerateRandomPassword() As String
        ' generador de contraseñas 
        Dim _options As PasswordOptions = New PasswordOptions()
        _options.RequiredLength = 8
        _options.RequiredUniqueChars = 4
        _options.RequireDigit = True
        _options.RequireLowercase = True
        _options.RequireNonAlphanumeric = True
        _options.RequireUppercase = True

        ' Array containing characters to use.
        Dim categories() As String = New String() {"ABCDEFGHIJKLMNOPQRSTUVWXYZ", "abcdefghijklmnopqrstuvwxyz", "0123456789", "!@$?_-"}

        ' List that will hold the password until it gets returned.
        Dim _chars As List(Of Char) = New List(Of Char)()

        If _options.RequireUppercase Then
            ' If the option requires it, add one (random) uppercase 
            ' character to the list.
            _chars.Insert(SiguienteAleatorio(0, _chars.Count), categories(0)(SiguienteAleatorio(0, categories(0).Length)))
        End If

        If _options.RequireLowercase Then
            ' If the option requires it, add one (random) lowercase 
            ' character to the list.
            _chars.Insert(SiguienteAleatorio(0, _chars.Count), categories(1)(SiguienteAleatorio(0, categories(1).Length)))
        End If

        If _options.RequireDigit Then
            ' If the option requires it, add one (random) digit 
            ' character to the list.
            _chars.Insert(SiguienteAleatorio(0, _chars.Count), categories(2)(SiguienteAleatorio(0, categories(2).Length)))
        End If

        If _options.RequireNonAlphanumeric Then
            ' If the option requires it, add one (random) 
            ' non-alphanumeric character to the list.
            _chars.Insert(SiguienteAleatorio(0, _chars.Count), categories(3)(SiguienteAleatorio(0, categories(3).Length)))
        End If

        While _chars.Count < _options.RequiredLength OrElse _chars.Distinct().Count() < _options.RequiredUniqueChars
            ' Select a random category, and add a random character
            ' from that category to the list.
            Dim s As String = categories(SiguienteAleatorio(0, categories.Length))
            _chars.Insert(SiguienteAleatorio(0, _chars.Count), s(SiguienteAleatorio(0, s.Length)))
        End While

        contrasenaGenerada = New String(_chars.ToArray())
        Return contrasenaGenerada
    End Function
    Public Function ValidarContrasena(contrasena As String) As Integer
        Dim response As Integer
        ' Validate the password with the following rules:
        '   Ensure that the string includes at least one integer.
        '   Ensure that the string includes at least one lowercase 
        '       letter and at least one uppercase letter.
        '   Specify that the minimum number of characters is 8 
        '       and the maximum is 20.

        Dim Req_LongMinima As Integer = 8
        Dim Req_LongMaxima As Integer = 20
        Dim Req_CaracteresMayus As Integer = 1
        Dim Req_CaracteresMinus As Integer = 1
        Dim Req_CaracteresNumericos As Integer = 1
        Dim Req_CaracteresEspeciales As Integer = 1


        Dim rEstreMayuscula As New Regex("[A-Z]")
        Dim rEstreMinusculas As New Regex("[a-z]")
        Dim rFormatoNumeros As New Regex("\d")
        Dim rCaracteresEspeciales As New Regex("[ .,_\-;:#%&/!$=?{}*+@]")

        If Len(contrasena) < Req_LongMinima Then
            response = 1
        ElseIf Len(contrasena) > Req_LongMaxima Then
            response = 2
        ElseIf rEstreMayuscula.Matches(contrasena).Count < Req_CaracteresMayus Then
            response = 3
        ElseIf rEstreMinusculas.Matches(contrasena).Count < Req_CaracteresMinus Then
            response = 4
        ElseIf rFormatoNumeros.Matches(contrasena).Count < Req_CaracteresNumericos Then
            response = 5
        ElseIf rCaracteresEspeciales.Matches(contrasena).Count < Req_CaracteresEspeciales Then
            response = 6
        Else
            response = 0
        End If
        Return response
    End Function
#End Region
    Public Function ObtenerContrasenaEncriptada(contrasenaEntrada As String) As String
        Return Trim(EncriptaClave(If(contrasenaEntrada, String.Empty)))
    End Function
    Private bandera As Boolean = False
    Private contador As Integer
    Private tablaDatos As New DataTable
    Private valorPredeterminado As Integer = 4
    Private unidadDisco As String = "DriveC"
    Public l_zonasHorarias As New List(Of String)
    Private zonaHorariaPredeterminada As String = "UTC-05:00"
    Public Sub ObtenerLista_ZonasHorarias()

        Dim zona As String = "UTC-12:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-11:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-10:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-09:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-08:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-07:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-06:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-05:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-04:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-03:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-02:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC-01:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC"
        l_zonasHorarias.Add(zona)


        zona = "UTC+01:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+02:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+03:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+04:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+05:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+06:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+07:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+08:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+09:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+10:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+11:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+12:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+13:00"
        l_zonasHorarias.Add(zona)

        zona = "UTC+14:00"
        l_zonasHorarias.Add(zona)
    End Sub

End Class
End Namespace
