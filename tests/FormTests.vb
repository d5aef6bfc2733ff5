Imports System.Reflection

Public Class FormTests

    <Fact>
    Public Sub LoadingListsTheAdaptersAndFillsTheFieldsOfTheSavedOne()
        Using f As Form1 = OpenOnV0()
            ' Item order isn't assumed, so the names are sorted before comparing.
            Assert.Equal({"v0", "v1"}, f.Cmb_Interfacename.Items.Cast(Of String).OrderBy(Function(n) n))
            Assert.Equal("192.0.2.10", f.Txt_IPAddress.Text)
            Assert.Equal("255.255.255.0", f.Txt_Subnet.Text)
            Assert.Equal("192.0.2.1", f.Txt_DefaultGateWay.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAnAdapterFillsItsAddressAndMask()
        Using f As Form1 = OpenOnV0()
            ' Setting SelectedItem raises the selection change, so the fields refill with no
            ' click.
            f.Cmb_Interfacename.SelectedItem = "v1"
            Assert.Equal("198.51.100.7", f.Txt_IPAddress.Text)
            Assert.Equal("255.255.255.128", f.Txt_Subnet.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickingTheGateWayListCopiesTheSelectedTextToDefaultGateWay()
        Using f As Form1 = OpenOnV0()
            f.Txt_GateWay.Text = "192.0.2.1" & vbCrLf & "192.0.2.254"
            ' The selection starts at the second address and covers its 11 characters, so the
            ' selected text is exactly that line.
            f.Txt_GateWay.Select(f.Txt_GateWay.Text.IndexOf("192.0.2.254"), 11)
            ' OnDoubleClick is protected, so reflection raises the DoubleClick event as a user's
            ' double-click would.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Txt_GateWay, {EventArgs.Empty})
            Assert.Equal("192.0.2.254", f.Txt_DefaultGateWay.Text)
        End Using
    End Sub

End Class
