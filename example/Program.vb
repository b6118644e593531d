''' <summary>
''' Shows how the rest of a program uses the library: dotnet run --project example -- minPrice maxPrice
''' </summary>
Module Program
    Sub Main(args As String())
        SubscribeToPropertyChanged(Sub(name, value) Console.WriteLine($"{name} = {value}"))
        MinPrice = CInt(args(0))
        MaxPrice = CInt(args(1))
        If MaxPrice < MinPrice Then Console.WriteLine(MAX_PRICE_LESS_THAN_MIN_PRICE_MSG)
        ForceNotifyPropertyChanged(NameOf(MinPrice))
        Console.WriteLine(PATH_TO_FILE_TEMPLATE & FILE_EXTENSION)
    End Sub
End Module
