Imports TELRIRIA

Public Class PasswordTests
    ''' <summary>
    ''' Groups are used in rounds of four, so each of the 8 to 10 characters comes from a group
    ''' that appears at least twice.
    ''' </summary>
    <Fact>
    Public Sub GeneratedPasswordsUseEveryGroupInRounds()
        For attempt = 1 To 200
            Dim password = Pass_Generation.RandomPassword.Generate(8, 10)
            Assert.InRange(password.Length, 8, 10)
            For Each group In {"abcdefgijkmnopqrstwxyz", "ABCDEFGHJKLMNPQRSTWXYZ", "23456789", "*$-+?_&=!%{}/"}
                Assert.InRange(password.Count(Function(c) group.Contains(c)), 2, 3)
            Next
        Next
    End Sub
End Class
