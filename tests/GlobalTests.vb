''' <summary>
''' One class, so that its tests, which share the modules' state, never run in parallel.
''' </summary>
Public Class GlobalTests
    <Fact>
    Public Sub OutputFileNameIsTemplateAndExtension()
        Assert.Equal("data.xlsx", PATH_TO_FILE_TEMPLATE & FILE_EXTENSION)
    End Sub

    <Fact>
    Public Sub SetIfChangedStoresOnlyAChange()
        Dim field As String = Nothing
        ' Equal values, even two Nothings, return False and leave the field as it is.
        Assert.False(SetIfChanged(Nothing, field))
        Assert.True(SetIfChanged("a", field))
        Assert.Equal("a", field)
        Assert.False(SetIfChanged("a", field))
        Assert.True(SetIfChanged("b", field))
        Assert.Equal("b", field)
        ' Going back to Nothing counts as a change, so it is stored and returns True.
        Assert.True(SetIfChanged(Nothing, field))
        Assert.Null(field)
    End Sub

    <Fact>
    Public Sub PriceChangesReachSubscribers()
        Dim records As New List(Of (String, Object))
        SubscribeToPropertyChanged(Sub(name, value) records.Add((name, value)))
        ' One more than the current value always differs from it, whatever earlier tests left in
        ' the shared state.
        Dim minPrice = GlobalVariables.MinPrice + 1
        GlobalVariables.MinPrice = minPrice
        Assert.Equal({("MinPrice", CObj(minPrice))}, records)
        ' Setting the same value again sends nothing, so the list keeps one record.
        GlobalVariables.MinPrice = minPrice
        Assert.Single(records)
        GlobalVariables.MaxPrice += 1
        ' Clearing drops anything the increment sent, so only the forced notification is counted.
        records.Clear()
        ForceNotifyPropertyChanged("MaxPrice")
        Assert.Equal({("MaxPrice", CObj(GlobalVariables.MaxPrice))}, records)
        ' An unknown name sends nothing.
        ForceNotifyPropertyChanged("NoSuchName")
        Assert.Single(records)
    End Sub
End Class
