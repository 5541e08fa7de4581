Imports System.Drawing.Drawing2D, System.Drawing.Text
Imports Support
Namespace WeldaTra
''' <summary>
''' Changes the letter case of entered text according to a StringCase setting.
''' </summary>
Public Class WebString
    Private CTLStr As String = ""
    

    Public Function ConvertCase(ByVal STR As String, ByVal StrFormat As StringCase) As String

        ConvertCase = STR

        If STR <> "" Then
            ' In server mode the text is always returned unchanged.
            If CurrentTerminal.ServerMode Then
                ConvertCase = STR
            Else


                Select Case StrFormat

                    Case StringCase.Normal
                        ConvertCase = STR
                    Case StringCase.LowerCase
                        ConvertCase = StrConv(STR, vbLowerCase)
                    Case StringCase.UpperCase
                        ConvertCase = StrConv(STR, vbUpperCase)
                    Case StringCase.ProperCase
                        ConvertCase = StrConv(STR, vbProperCase)

                    Case StringCase.Numeric
                        ConvertCase = STR
                End Select
            End If


        End If
    End Function
    ''' <summary>
    ''' IgnoreSymbols is 4 and Numeric is 5; both leave text unchanged in ConvertCase.
    ''' </summary>
    Public Enum StringCase
        Normal

        ProperCase
        UpperCase
        LowerCase
        ' Keeps digits and + - * / . \ only (WebTextBox); the text case is left as typed.
        IgnoreSymbols = 4
        Numeric = 5
        ' Other names the designers and forms use for the same settings.
        None = Normal
        Upper = UpperCase
        FirstCharAllWordsUpper = ProperCase
        CapsFirst = UpperCase
    End Enum
End Class
End Namespace
