' Keeps a shared table of yakko codes and names for lookup by code, and builds SQL WHERE fragments
' on the first four characters of yakkakjncd; Get_Sys and Put_Sys build an ini path beside the
' executable and return 0.
Option Explicit On

Module basORCA_DrugMaster_Mente
    Public strYakkoCode(300) As String
    Public strYakkoName(300) As String
    Public intYakkoCount As Integer = 0
    ''' <summary>
    ''' Any non-digit character gives an empty result; a three-digit code becomes a range over its
    ''' ten four-digit extensions, so "123" gives Between '1230' and '1239', and any other length is
    ''' matched exactly.
    ''' </summary>
    Public Function Convert_Yakko_Where(ByVal strWYakko As String) As String
        Dim strWhere As String = ""
        Dim strWwhe As String = ""
        Try
            For Each chrW As Char In strWYakko
                If chrW < "0"c OrElse chrW > "9"c Then
                    Return ""
                End If
            Next

            If strWYakko.Length = 3 Then
                strWhere = " substr(yakkakjncd,1,4) Between '" & strWYakko & "0' and '" & strWYakko & "9'"
            Else
                strWhere = " substr(yakkakjncd,1,4) ='" & strWYakko & "'"
            End If

        Catch ex As Exception
            strWhere = ""
        End Try

        Return strWhere

    End Function

    Public Function Get_Sys() As Integer
        Dim strPrv2 As String = System.Windows.Forms.Application.StartupPath
        If strPrv2.EndsWith("\") = False Then
            strPrv2 = strPrv2 & "\"
        End If

        strPrv2 = strPrv2 & basNetKyoutuu.Get_AppExeName2() & ".ini"

        Return 0

    End Function

    Public Function Get_YakkoName(ByVal strWCode As String) As String
        Dim intI As Integer = 0
        Dim strYakko As String = ""
        Try
            If intYakkoCount > 0 Then
                ' Only slots 1 through intYakkoCount are searched, so slot 0 is never read; the
                ' first match wins, and no match returns an empty string.
                For intI = 1 To intYakkoCount
                    If strYakkoCode(intI) = strWCode Then
                        strYakko = strYakkoName(intI)
                        Exit For
                    End If
                Next

            End If

        Catch ex As Exception
            strYakko = ""
        End Try

        Return strYakko

    End Function

    Public Function Put_Sys() As Integer
        Dim strPrv2 As String = System.Windows.Forms.Application.StartupPath
        If strPrv2.EndsWith("\") = False Then
            strPrv2 = strPrv2 & "\"
        End If

        strPrv2 = strPrv2 & basNetKyoutuu.Get_AppExeName2() & ".ini"
        Return 0
    End Function

End Module
