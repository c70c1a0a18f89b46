''' <summary>
''' Checks that the department return page sends a signed-out visitor to sign-in and, once the user
''' is signed in, fills in today's date, the next document number and the decimal count.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub ThePageSendsAStrangerToSignInAndOpensForTheSignedInUser()
        Dim web As New WebSession()
        web.GetPage(WebSession.PagePath)
        Assert.StartsWith("/SignIn.ashx?ReturnUrl=", web.Url)

        Dim pharmacy As New TestPharmacy()
        Dim hospital As String = NewCode("HT")
        Scalar("INSERT INTO hospital VALUES (@p0, 'Test hospital', 2); INSERT INTO ipparam VALUES (@p0, 3)", hospital)
        Scalar("INSERT INTO deptretmast (drc_no, ou_code, imc_slno, drd_date) VALUES (41, @p0, @p1, now())",
               pharmacy.Code, pharmacy.AddIssue("000001", Date.Today))
        web.SignIn(pharmacy.Code, hospital)

        Assert.Equal(WebSession.PagePath, web.Url)
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), web.Value("txtDate"))
        ' The existing return numbered 41 makes the next number 000042.
        Assert.Equal("000042", web.Value("txtDocNo"))
        ' Matches the 3 stored in ipparam for the hospital.
        Assert.Equal("3", web.Value("hddecimalcount"))
    End Sub
End Class
