' The framework stand-in: a small working replacement for the application framework's tools and security.
Imports System.Security.Cryptography
Imports System.Text

Namespace MicroFour.StrataFrame.Tools

    Public Enum CreditCardType
        Unknown
        Visa
        MasterCard
        AmericanExpress
        Discover
        DinersClub
        JCB
    End Enum

    Public NotInheritable Class Common

        Private Sub New()
        End Sub

        Private Shared Function Digits(ByVal Number As String) As String
            Return New String((If(Number, "")).Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        ''' <summary>The card brand of a full or partial number, from its leading digits.</summary>
        Public Shared Function GetCreditCardType(ByVal Number As String) As CreditCardType
            Dim d As String = Digits(Number)
            If d.StartsWith("4") Then Return CreditCardType.Visa
            If d.StartsWith("34") OrElse d.StartsWith("37") Then Return CreditCardType.AmericanExpress
            If d.StartsWith("36") OrElse d.StartsWith("38") OrElse d.StartsWith("30") Then Return CreditCardType.DinersClub
            If d.StartsWith("35") Then Return CreditCardType.JCB
            If d.StartsWith("6011") OrElse d.StartsWith("65") Then Return CreditCardType.Discover
            If d.Length >= 2 AndAlso "51 52 53 54 55".Contains(d.Substring(0, 2)) Then Return CreditCardType.MasterCard
            If d.Length >= 4 AndAlso CInt(d.Substring(0, 4)) >= 2221 AndAlso CInt(d.Substring(0, 4)) <= 2720 Then Return CreditCardType.MasterCard
            Return CreditCardType.Unknown
        End Function

        ''' <summary>True for 13 to 19 digits (spaces and dashes allowed) that pass the Luhn check.</summary>
        Public Shared Function ValidateCreditCardNumber(ByVal Number As String) As Boolean
            If Number Is Nothing OrElse Number.Any(Function(c) Not Char.IsDigit(c) AndAlso c <> " "c AndAlso c <> "-"c) Then Return False
            Dim d As String = Digits(Number)
            If d.Length < 13 OrElse d.Length > 19 Then Return False
            Dim sum As Integer = 0
            For i As Integer = 0 To d.Length - 1
                Dim n As Integer = AscW(d(d.Length - 1 - i)) - 48
                If i Mod 2 = 1 Then n = If(n * 2 > 9, n * 2 - 9, n * 2)
                sum += n
            Next
            Return sum Mod 10 = 0
        End Function

    End Class

End Namespace

Namespace MicroFour.StrataFrame.Security

    Public Class PermissionInfo
    End Class

End Namespace

Namespace MicroFour.StrataFrame.Security.Encryption

    ''' <summary>Encrypts text with Triple DES (a random IV before the cipher text, all in base 64).</summary>
    Public Class TripleDESWrapper

        Private Shared ReadOnly _Key As Byte() = New SHA256Managed().ComputeHash(Encoding.UTF8.GetBytes("SampleCRMApplication card numbers")).Take(24).ToArray()

        Public Function Encrypt(ByVal PlainText As String) As String
            Using des As TripleDES = TripleDES.Create()
                des.Key = _Key
                des.GenerateIV()
                Dim plain As Byte() = Encoding.UTF8.GetBytes(If(PlainText, ""))
                Dim cipher As Byte() = des.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
                Return Convert.ToBase64String(des.IV.Concat(cipher).ToArray())
            End Using
        End Function

        Public Function Decrypt(ByVal CipherText As String) As String
            Dim data As Byte() = Convert.FromBase64String(CipherText)
            Using des As TripleDES = TripleDES.Create()
                des.Key = _Key
                des.IV = data.Take(8).ToArray()
                Return Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(data, 8, data.Length - 8))
            End Using
        End Function

    End Class

End Namespace
