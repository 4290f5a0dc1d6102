''' <summary>The connection string Form1_Load decrypts, and the leap-year rule of variable payments.</summary>
Public Class ConnectionStringTests

    Private Shared Function Encrypt(ByVal text As String) As String
        ' Encrypt and Decrypt pass identical key, salt, hash, iteration count, vector and key
        ' size, so Decrypt only undoes text made with these same arguments.
        Return PFM.Module1.RijndaelSimple.Encrypt(text, PFM.Module1.EncryptionKey, "SALT_VALUE_HERE", "MD5", 1, "INIT_VECTOR_16CH", 256)
    End Function

    Private Shared Function Decrypt(ByVal cipher As String) As String
        Return PFM.Module1.RijndaelSimple.Decrypt(cipher, PFM.Module1.EncryptionKey, "SALT_VALUE_HERE", "MD5", 1, "INIT_VECTOR_16CH", 256)
    End Function

    <Fact>
    Sub ShippedConnectionStringDecryptsToThePlainDatabase()
        Dim shipped As String = CStr(Settings.Properties("connstring").DefaultValue)
        ' The test expects the stored value to decrypt to the file name with an empty password,
        ' and encrypting that text again to give the same string, so the result does not vary
        ' between calls.
        Assert.Equal("money_data2.sdf;Password=", Decrypt(shipped))
        Assert.Equal(shipped, Encrypt("money_data2.sdf;Password="))
    End Sub

    <Fact>
    Sub AlteredCipherTextGivesNothing()
        Dim bytes() As Byte = Convert.FromBase64String(Encrypt("money_data2.sdf;Password=secret"))
        ' One bit pattern is flipped in the last byte, and Decrypt is expected to return Nothing
        ' rather than throw.
        bytes(bytes.Length - 1) = bytes(bytes.Length - 1) Xor CByte(&H5A)
        Assert.Null(Decrypt(Convert.ToBase64String(bytes)))
    End Sub

    <Fact>
    Sub DaysInYearCountsTheLeapYearThatTheFinancialYearEndsIn()
        ' getdaysinyear leaves its answer in Module1.res; (2023, 4) and (2024, 3) both count 2024
        ' and give 366, while (2023, 3) counts 2023 and (2024, 4) counts 2025, each 365.
        PFM.Module1.getdaysinyear(2023, 4)
        Assert.Equal(366, PFM.Module1.res)
        PFM.Module1.getdaysinyear(2024, 3)
        Assert.Equal(366, PFM.Module1.res)
        PFM.Module1.getdaysinyear(2023, 3)
        Assert.Equal(365, PFM.Module1.res)
        PFM.Module1.getdaysinyear(2024, 4)
        Assert.Equal(365, PFM.Module1.res)
    End Sub
End Class

''' <summary>The start: Form1 loaded from money_data2.sdf, and the start-up password.</summary>
Public Class ProgramStartTests

    <Fact>
    Sub StartLoadsTheMainWindowFromTheShippedDatabase()
        FreshDatabase()
        Dim main As PFM.Form1 = StartForm1()
        Assert.True(main.Visible)
        Assert.StartsWith("PFM v", main.Text)
        ' myconnection is expected to be the base directory joined with the decrypted connection
        ' string.
        Assert.Equal("data source=" & AppDomain.CurrentDomain.BaseDirectory & "money_data2.sdf;Password=", PFM.Module1.myconnection)
        Assert.Equal(7, main.Money_dataDataSet.accounttype.Rows.Count)
        Assert.Equal(PFM.Module1.TheDate, main.Label4.Text)
    End Sub

    <Fact>
    Sub LoginAsksAgainAfterAWrongPasswordAndOpensOnTheRightOne()
        FreshDatabase("UPDATE password SET passwordON = 1, password = 'secret1';")
        Dim main As PFM.Form1
        ' "wrong" is typed and the first button pressed, the next window gets OK, and then
        ' "secret1" is typed, so three login windows are answered in that order.
        Using answers As New DialogAnswers("wrong", DialogResult.OK, "secret1")
            main = StartForm1()
            Assert.Equal({"PFM Login", "PFM Login", "PFM Login"}, answers.Captions)
        End Using
        Assert.False(PFM.Module1.pleaseExit)
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Sub CancelledLoginClosesTheProgram()
        ' The added account lets the zero count below show that a cancelled login leaves the
        ' account table unfilled.
        FreshDatabase("UPDATE password SET passwordON = 1, password = 'secret1';", "INSERT INTO account (seq, bankname) VALUES (1, 'Bank A');")
        Dim main As PFM.Form1
        Using answers As New DialogAnswers(DialogResult.Cancel)
            main = StartForm1()
        End Using
        Assert.True(PFM.Module1.pleaseExit)
        Assert.False(main.Visible)
        Assert.Equal(0, main.Money_dataDataSet.account.Rows.Count)
    End Sub
End Class
