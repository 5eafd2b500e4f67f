''' <summary>
''' xUnit tests of F_LOGIN, getInfo, the NPWP check and the user and password routines of common,
''' run against the database that TestDb opens and fills. The "database" collection keeps xUnit from
''' running these tests in parallel with each other, as they share that database and the V_ROLE,
''' V_TARIF_PPN and V_VAT_REFUND values that F_LOGIN leaves behind.
''' </summary>
<Collection("database")>
Public Class CommonTests

    <Fact>
    Public Sub AdministratorLogsInAndProfileFillsTheInfoSlots()
        TestDb.Open(False)
        Dim retMsg As String = "", errMsg As String = ""
        ' With no profile row yet, the right admin password still fails and retMsg is
        ' "ProfileNull"; only after AddProfile does the same login pass.
        Assert.False(F_LOGIN("admin", "admin", retMsg, errMsg))
        Assert.Equal("ProfileNull", retMsg)

        TestDb.AddProfile()
        ' "ADMIN" logs in as "admin", and unameOke refuses "Budi" once "budi" exists, so usernames
        ' compare without regard to case.
        Assert.True(F_LOGIN("ADMIN", "admin", retMsg, errMsg))
        Assert.Equal("00", V_ROLE(0))
        Assert.Equal("1", V_ROLE(9))
        Assert.Equal(10, V_TARIF_PPN)
        Assert.Equal(500000.0, V_VAT_REFUND)

        Dim info(0) As String
        Assert.True(New common().getInfo(errMsg, info))
        Assert.Equal({"012345674123000", "Jl. Merdeka 1", "PT Contoh", "021123", "12345", "0811"}, info.Take(6).ToArray())
        Assert.Equal({"Budi", "Direktur", "Ani", "Kuasa"}, info.Skip(7).ToArray())
    End Sub

    <Fact>
    Public Sub LoginRefusesUnknownUserAndWrongPassword()
        TestDb.Open(False)
        Dim retMsg As String = "", errMsg As String = ""
        Assert.False(F_LOGIN("budi", "admin", retMsg, errMsg))
        Assert.Equal("Username tidak ditemukan di database.", retMsg)
        Assert.False(F_LOGIN("admin", "salah", retMsg, errMsg))
        Assert.Equal("Password tidak sesuai.", retMsg)
    End Sub

    <Fact>
    Public Sub NpwpCheckDigitIsTheLuhnDigitOfTheFirstEight()
        Dim c As New common
        ' The expected results follow Luhn over 01234567: doubling 7, 5, 3 and 1 gives 5, 1, 6 and
        ' 2, plus 6, 4, 2 and 0 makes 26, so the check digit is 4 and a 5 fails; eight digits or a
        ' letter also fail.
        Assert.True(c.cekNPWP("012345674", "", ""))
        Assert.True(c.cekNPWP("000000000", "", ""))
        Assert.False(c.cekNPWP("012345675", "", ""))
        Assert.False(c.cekNPWP("01234567", "", ""))
        Assert.False(c.cekNPWP("01234567A", "", ""))
    End Sub

    <Fact>
    Public Sub AdministratorAddsChangesAndDeletesAUserWhoLogsInWithTheRolesGiven()
        TestDb.Open()
        TestDb.AddProfile()
        Dim c As New common, msg As String = "", retMsg As String = ""
        Assert.True(c.unameOke(msg, "budi"))
        ' The role string is kept in nip_user, and after login its ';'-separated fields fill
        ' V_ROLE in order, so V_ROLE(2) turns to "1" after updateUser.
        Assert.True(c.tambahUname("budi", "rahasia", "01;1;0;0;1;0;0;0;0;0;"))
        Assert.False(c.unameOke(msg, "Budi"))

        Assert.True(F_LOGIN("budi", "rahasia", retMsg, msg))
        Assert.Equal({"01", "1", "0", "0", "1"}, V_ROLE.Take(5).ToArray())

        Assert.True(c.updateUser("baru", "budi", "01;0;1;0;0;0;0;0;0;0;"))
        Assert.False(F_LOGIN("budi", "rahasia", retMsg, msg))
        Assert.True(F_LOGIN("budi", "baru", retMsg, msg))
        Assert.Equal("1", V_ROLE(2))

        Dim dt As New DataTable
        Assert.True(c.getUsers(msg, dt, "WHERE uname='budi'"))
        Assert.Equal("01;0;1;0;0;0;0;0;0;0;", dt.Rows(0)("nip_user"))
        TestDb.Exec("DELETE FROM ref_user WHERE uname = 'budi'")
        Assert.False(F_LOGIN("budi", "baru", retMsg, msg))
    End Sub

    <Fact>
    Public Sub PasswordChangeNeedsTheRightOldPassword()
        TestDb.Open()
        Dim c As New common, msg As String = ""
        Assert.False(c.passwordOke(msg, "salah", "admin"))
        Assert.True(c.passwordOke(msg, "admin", "admin"))
        Assert.True(c.updatePassword("baru", "admin"))
        Assert.False(c.passwordOke(msg, "admin", "admin"))
        Assert.True(c.passwordOke(msg, "baru", "admin"))
    End Sub
End Class
