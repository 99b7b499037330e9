' Stand-in for the game's server: the member accounts of the web site (its database), read from the
' tab-separated file accounts.txt beside the program.

Public Class Account
    Public login As String
    Public password As String
    Public classLevel As Integer       'oper class level (0 = not oper)
    Public className As String         'oper class name ("user" for a member)
    Public contribLevel As Integer     'contributor level 0-6
    Public PM As Integer
    Public note As Integer
    Public escape_mark As Integer
    Public PMD As Integer
End Class

Public Module Accounts
    Public AllAccounts As New List(Of Account)

    Public Sub Load(ByVal path As String)
        AllAccounts.Clear()
        For Each line As String In File.ReadAllLines(path, Encoding.UTF8)
            If line.Trim = "" OrElse line.StartsWith("#") Then Continue For
            Dim f As String() = line.Split(ControlChars.Tab)
            If f.Length < 9 Then Continue For
            AllAccounts.Add(New Account With {.login = f(0).Trim, .password = f(1).Trim, .classLevel = CInt(f(2)),
                            .className = f(3).Trim, .contribLevel = CInt(f(4)), .PM = CInt(f(5)), .note = CInt(f(6)),
                            .escape_mark = CInt(f(7)), .PMD = CInt(f(8))})
        Next
    End Sub

    ' The account of a login or of an IRC nick ("alice", "alice|", "alice|_"), or Nothing.
    Public Function Find(ByVal login As String) As Account
        If login Is Nothing Then Return Nothing
        login = login.Split("|"c)(0)
        Return AllAccounts.FirstOrDefault(Function(a) String.Equals(a.login, login, StringComparison.OrdinalIgnoreCase))
    End Function

End Module
