''' <summary>
''' Opening the station.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StationTests

    <Test>
    Public Sub Open_SetsTitleTablesAndLoginLog_AndOpensOnlyOnce()
        ' The doctor is inserted after Reset empties the tables, so the list loaded on open has
        ' "01 김의사" as its first item.
        Dim f = Station.Open(Sub() Station.Doctor("01", "김의사"))
        Assert.AreEqual("외래스테이션 [nurse01] 김간호", f.Text)
        ' The table checked is in cs2002, not the jinryo01 one that Reset requests, so it has to
        ' be made by opening the station.
        Assert.AreEqual("1", Station.Scalar($"SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'cs2002' AND table_name = 'jr{Station.Month}'"))
        Assert.AreEqual("2", Station.Scalar("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'cs2002' AND table_name IN ('nso', 'nsologs')"))
        Assert.AreEqual(f.mUsrR.plogAuto.ToString(), Station.Scalar("SELECT log_auto FROM cs2002.loginlog WHERE log_id = 'nurse01'"))
        Assert.AreEqual("01 김의사", f.chkjin.Properties.Items(0).ToString())

        ' A second OSshow while the station is already open must leave exactly one frmOSMain.
        Call New fentaDex.clsOutStation().OSshow(Station.User())
        Assert.AreEqual(1, Application.OpenForms.Cast(Of Form)().Count(Function(x) TypeOf x Is fentaDex.frmOSMain))
    End Sub
End Class
