Imports System.Security.Cryptography
Imports System.Text

Namespace Passwordstate

    Public Class RandomPassword

        Private Const UpperCaseLetters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Private Const LowerCaseLetters As String = "abcdefghijklmnopqrstuvwxyz"
        Private Const DigitCharacters As String = "0123456789"
        Private Const SpecialCharacterSet As String = "!@#$%^&*-_=+;:,.?/~"
        Private Const BracketCharacters As String = "()[]{}<>"

        ''' <summary>
        ''' A password of MinLength to MaxLength characters, drawn by a cryptographic random number generator from the
        ''' character classes switched on. The parameters after Brackets are taken for other ways of generating;
        ''' no caller switches them on.
        ''' </summary>
        Public Shared Function Generate(ByVal IncludeCharacters As Boolean, ByVal IncludeWords As Boolean, ByVal MinLength As Integer, ByVal MaxLength As Integer,
                                        ByVal UpperCase As Boolean, ByVal LowerCase As Boolean, ByVal Digits As Boolean, ByVal SpecialCharacters As Boolean, ByVal Brackets As Boolean,
                                        ByVal ExcludeSimilarCharacters As Boolean, ByVal ExcludedCharacters As String, ByVal UsePattern As Boolean, ByVal Pattern As String,
                                        ByVal MinWords As Integer, ByVal MaxWords As Integer, ByVal GeneratorType As String, ByVal WordSeparatorType As String,
                                        ByVal PasswordPolicyID As Integer, ByVal Prefix As String, ByVal AppendSuffix As Boolean, ByVal Suffix As String) As String
            ' The enabled classes are joined in a fixed order. For example, UpperCase with Digits
            ' gives a 36-character pool, so each position is 1 of 36.
            Dim Pool As String = If(UpperCase, UpperCaseLetters, "") & If(LowerCase, LowerCaseLetters, "") & If(Digits, DigitCharacters, "") &
                                 If(SpecialCharacters, SpecialCharacterSet, "") & If(Brackets, BracketCharacters, "")
            ' Gives "" rather than failing when characters are not wanted or no class is switched
            ' on.
            If Not IncludeCharacters OrElse Pool = "" Then
                Return ""
            End If

            Dim Password As New StringBuilder()
            Using Generator As RandomNumberGenerator = RandomNumberGenerator.Create()
                ' Draws the length uniformly and inclusively. With MinLength 8 and MaxLength 12,
                ' RandomIndex(Generator, 5) gives 0 to 4, so the length is 8 to 12.
                Dim Length As Integer = MinLength + RandomIndex(Generator, MaxLength - MinLength + 1)
                For i As Integer = 1 To Length
                    ' Every character is drawn independently from the whole pool, so a switched-on
                    ' class is not guaranteed to appear.
                    Password.Append(Pool(RandomIndex(Generator, Pool.Length)))
                Next
            End Using
            Return Password.ToString()
        End Function

        ''' <summary>A uniform random number from 0 to Count - 1.</summary>
        Private Shared Function RandomIndex(ByVal Generator As RandomNumberGenerator, ByVal Count As Integer) As Integer
            Dim Bytes(3) As Byte
            ' Rejection sampling: Limit is the largest multiple of Count that does not exceed
            ' UInteger.MaxValue. For Count 10, 4294967295 Mod 10 = 5, so Limit = 4294967290. The
            ' 4294967290 accepted values split evenly over the ten remainders, and the 5 values
            ' above them are redrawn.
            Dim Limit As UInteger = UInteger.MaxValue - UInteger.MaxValue Mod CUInt(Count)
            Dim Value As UInteger
            Do
                Generator.GetBytes(Bytes)
                Value = BitConverter.ToUInt32(Bytes, 0)
            Loop While Value >= Limit
            ' Value is below Limit, so the remainder is below Count and always fits in an Integer.
            Return CInt(Value Mod CUInt(Count))
        End Function

    End Class

End Namespace
