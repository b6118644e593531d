' Holds the fixed strings used elsewhere: a validation message for a price range whose maximum is
' below its minimum, the base address of the listings site, and the sheet name, file path prefix,
' file extension, column headers and yes-value for the spreadsheet output. Each value sits in a
' private ReadOnly field and is exposed only through a matching read-only property, so callers can
' read the values but can never reassign them.
Namespace GlobalConstantsNamespace
Public Module GlobalConstants
    'price less than min price
    Private ReadOnly _MAX_PRICE_LESS_THAN_MIN_PRICE_MSG As String = "Maximum price is less than minimum price"

    ' AV constants
    Private ReadOnly _AV_TEMPLATE As String = "https://cars.av.by"

    'CreateFile constants
    Private ReadOnly _SHEET_NAME As String = "Sheet1"
    Private ReadOnly _PATH_TO_FILE_TEMPLATE As String = "data"
    ''' <summary>
    ''' The extension already carries its leading dot, so it can be appended straight to a base name
    ''' without adding a separator.
    ''' </summary>
    Private ReadOnly _FILE_EXTENSION As String = ".xlsx"
    ''' <summary>
    ''' These three header strings name the price, name and link columns of the sheet.
    ''' </summary>
    Private ReadOnly _PRICE_COLUMN As String = "price"
    Private ReadOnly _EMPTY_STR As String = ""
    Private ReadOnly _NAME_COLUMN As String = "name"
    Private ReadOnly _LINK_COLUMN As String = "link"
    Private ReadOnly _YES As String = "Yes"

    ''' <summary>
    ''' Every property below only returns its backing field, so each value is the same on every
    ''' read.
    ''' </summary>
    Public ReadOnly Property MAX_PRICE_LESS_THAN_MIN_PRICE_MSG As String
        Get
            Return _MAX_PRICE_LESS_THAN_MIN_PRICE_MSG
        End Get
    End Property


    Public ReadOnly Property AV_TEMPLATE As String
        Get
            Return _AV_TEMPLATE
        End Get
    End Property

    Public ReadOnly Property SHEET_NAME As String
        Get
            Return _SHEET_NAME
        End Get
    End Property

    Public ReadOnly Property PATH_TO_FILE_TEMPLATE As String
        Get
            Return _PATH_TO_FILE_TEMPLATE
        End Get
    End Property

    Public ReadOnly Property FILE_EXTENSION As String
        Get
            Return _FILE_EXTENSION
        End Get
    End Property

    Public ReadOnly Property PRICE_COLUMN As String
        Get
            Return _PRICE_COLUMN
        End Get
    End Property

    Public ReadOnly Property EMPTY_STR As String
        Get
            Return _EMPTY_STR
        End Get
    End Property

    Public ReadOnly Property NAME_COLUMN As String
        Get
            Return _NAME_COLUMN
        End Get
    End Property

    Public ReadOnly Property LINK_COLUMN As String
        Get
            Return _LINK_COLUMN
        End Get
    End Property

    Public ReadOnly Property YES As String
        Get
            Return _YES
        End Get
    End Property


End Module
End Namespace
