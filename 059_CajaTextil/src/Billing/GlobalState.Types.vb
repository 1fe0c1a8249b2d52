' Declares the Billing namespace's plain data records as classes nested in the GlobalState module:
' identity records holding an id, note, symbol, exchange and currency, a product with prices,
' stock and size details, panel items, packages, price lists and payment methods. Each class only
' keeps what it is given. Constructors copy their arguments into private fields, and properties
' hand those fields back with no validation, conversion or rounding. No class refers to another,
' and none holds shared state. Most properties are read-only, so a changed record means a new
' instance; Package is the one class whose every value can be set in place.
Namespace Billing
    Partial Module GlobalState

        ''' <summary>
        ''' Holds five strings that are fixed once the constructor runs, and Friend keeps the type
        ''' inside this assembly. Nothing is trimmed or checked, so a Nothing or empty argument
        ''' comes back unchanged from the matching property.
        ''' </summary>
        Friend Class Instrument
            Private _id As String
            Private _note As String
            Private _symbol As String
            Private _exchange As String
            Private _currency As String

            ''' <summary>
            ''' Every parameter is a String, so the compiler cannot catch two swapped arguments. For
            ''' example, passing symbol and exchange the other way round builds without error and
            ''' only shows up when the properties are read. Holding and Account use the same
            ''' argument order.
            ''' </summary>
            Public Sub New(ByVal idValue As String, ByVal noteValue As String, ByVal symbolValue As String, ByVal exchangeValue As String, ByVal currencyValue As String)
                _id = idValue
                _note = noteValue
                _symbol = symbolValue
                _exchange = exchangeValue
                _currency = currencyValue
            End Sub

            Public ReadOnly Property Id As String
                Get
                    Return _id
                End Get
            End Property

            Public ReadOnly Property Note As String
                Get
                    Return _note
                End Get
            End Property

            Public ReadOnly Property Symbol As String
                Get
                    Return _symbol
                End Get
            End Property

            Public ReadOnly Property Exchange As String
                Get
                    Return _exchange
                End Get
            End Property

            Public ReadOnly Property Currency As String
                Get
                    Return _currency
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Every value except Nombre is fixed once the constructor runs. A product with new prices
        ''' needs a new instance.
        ''' </summary>
        Public Class Product
            ''' <summary>
            ''' Id, Symbol, Exchange and Currency are the same identity strings the smaller records
            ''' carry, held here beside the product's own fields.
            ''' </summary>
            Private _id As String
            Private _nombre As String
            Private _symbol As String
            Private _exchange As String
            Private _currency As String
            ''' <summary>
            ''' Prices are Double, which is binary floating point, so sums of decimal amounts can be
            ''' slightly off; 0.1 + 0.2 does not equal 0.3 exactly.
            ''' </summary>
            Private _precio As Double
            ''' <summary>
            ''' Stock, Low, Iva, PrecioTalla and StockTalla are Doubles with no range check in
            ''' either constructor. Fractional, zero or negative values are kept exactly as passed.
            ''' </summary>
            Private _stock As Double
            Private _low As Double
            Private _iva As Double
            ''' <summary>
            ''' Set from the finalValue argument and never changed afterward. No other field is
            ''' derived from it.
            ''' </summary>
            Private _isFinal As Boolean
            ''' <summary>
            ''' Talla, Color and Source are the only text fields beyond the identity strings. What
            ''' they hold depends on which constructor built the object.
            ''' </summary>
            Private _talla As String
            Private _color As String
            Private _source As String
            ''' <summary>
            ''' Kept apart from _precio. Neither constructor derives one price from the other, so
            ''' both must be supplied even when they are the same.
            ''' </summary>
            Private _precioTalla As Double
            Private _stockTalla As Double

            ''' <summary>
            ''' Shorter overload for products with no talla, color or source. The overloads differ in
            ''' argument count (12 against 15), so calls resolve by count alone.
            ''' </summary>
            Public Sub New(ByVal idValue As String, ByVal nombreValue As String, ByVal symbolValue As String, ByVal exchangeValue As String, ByVal currencyValue As String, ByVal precioValue As Double, ByVal stockValue As Double, ByVal lowValue As Double, ByVal ivaValue As Double, ByVal finalValue As Boolean, ByVal precioTallaValue As Double, ByVal stockTallaValue As Double)
                ' Arguments map by position. For example, New("7", "Camisa", "S", "E", "C", 10.5,
                ' 3, 1, 21, True, 12.0, 2) stores 10.5 as Precio, 3 as Stock, 1 as Low, 21 as Iva,
                ' 12.0 as PrecioTalla and 2 as StockTalla.
                _id = idValue
                _nombre = nombreValue
                _symbol = symbolValue
                _exchange = exchangeValue
                _currency = currencyValue
                _precio = precioValue
                _stock = stockValue
                _low = lowValue
                _iva = ivaValue
                _isFinal = finalValue
                ' This overload always stores the fixed string "999" in Talla, Color and Source,
                ' so objects built here never return Nothing for those three properties. Code that
                ' needs real values must use the fifteen-argument overload.
                _talla = "999"
                _color = "999"
                _source = "999"
                _precioTalla = precioTallaValue
                _stockTalla = stockTallaValue
            End Sub

            ''' <summary>
            ''' PrecioTalla and StockTalla come after Talla, Color and Source here but straight after
            ''' finalValue in the other overload. Keep that order in mind when moving a call between
            ''' the two.
            ''' </summary>
            Public Sub New(ByVal idValue As String, ByVal nombreValue As String, ByVal symbolValue As String, ByVal exchangeValue As String, ByVal currencyValue As String, ByVal precioValue As Double, ByVal stockValue As Double, ByVal lowValue As Double, ByVal ivaValue As Double, ByVal finalValue As Boolean, ByVal tallaValue As String, ByVal colorValue As String, ByVal sourceValue As String, ByVal precioTallaValue As Double, ByVal stockTallaValue As Double)
                ' All fifteen arguments are copied with no defaults. A Talla, Color or Source
                ' passed as Nothing therefore stays Nothing here, unlike with the twelve-argument
                ' overload.
                _id = idValue
                _nombre = nombreValue
                _symbol = symbolValue
                _exchange = exchangeValue
                _currency = currencyValue
                _precio = precioValue
                _stock = stockValue
                _low = lowValue
                _iva = ivaValue
                _isFinal = finalValue
                _talla = tallaValue
                _color = colorValue
                _source = sourceValue
                _precioTalla = precioTallaValue
                _stockTalla = stockTallaValue
            End Sub

            Public ReadOnly Property Id As String
                Get
                    Return _id
                End Get
            End Property

            ''' <summary>
            ''' Nombre is the only settable member, so it is the only part of an existing product that
            ''' can change after construction.
            ''' </summary>
            Public Property Nombre As String
                Get
                    Return _nombre
                End Get
                Set(ByVal value As String)
                    ' Replaces only the name. Id, prices and stock keep their construction values,
                    ' so a renamed product is still the same object to anyone holding a reference.
                    _nombre = value
                End Set
            End Property

            Public ReadOnly Property Symbol As String
                Get
                    Return _symbol
                End Get
            End Property

            Public ReadOnly Property Exchange As String
                Get
                    Return _exchange
                End Get
            End Property

            Public ReadOnly Property Currency As String
                Get
                    Return _currency
                End Get
            End Property

            ''' <summary>
            ''' Returns the stored Double without rounding. Any rounding for display or totals must
            ''' happen where the value is used.
            ''' </summary>
            Public ReadOnly Property Precio As Double
                Get
                    Return _precio
                End Get
            End Property

            Public ReadOnly Property Stock As Double
                Get
                    Return _stock
                End Get
            End Property

            Public ReadOnly Property Low As Double
                Get
                    Return _low
                End Get
            End Property

            ''' <summary>
            ''' Returned exactly as passed, with no scaling or check of its range. Every caller must
            ''' read the value the same way it was stored.
            ''' </summary>
            Public ReadOnly Property Iva As Double
                Get
                    Return _iva
                End Get
            End Property

            Public ReadOnly Property IsFinal As Boolean
                Get
                    Return _isFinal
                End Get
            End Property

            ''' <summary>
            ''' Returns the literal "999" for objects from the short constructor. A test for Nothing
            ''' alone cannot tell that such an object has no real size.
            ''' </summary>
            Public ReadOnly Property Talla As String
                Get
                    Return _talla
                End Get
            End Property

            Public ReadOnly Property Color As String
                Get
                    Return _color
                End Get
            End Property

            Public ReadOnly Property Source As String
                Get
                    Return _source
                End Get
            End Property

            Public ReadOnly Property PrecioTalla As Double
                Get
                    Return _precioTalla
                End Get
            End Property

            Public ReadOnly Property StockTalla As Double
                Get
                    Return _stockTalla
                End Get
            End Property

        End Class

        Partial Public Class PanelItem
            ''' <summary>
            ''' These five fields are readable only through the read-only properties below. None of
            ''' the properties computes or formats anything.
            ''' </summary>
            Private _symbol As String
            Private _exchange As String
            Private _currency As String
            Private _venue As String
            Private _price As Double

            Public ReadOnly Property Symbol As String
                Get
                    Return _symbol
                End Get
            End Property

            Public ReadOnly Property Exchange As String
                Get
                    Return _exchange
                End Get
            End Property

            Public ReadOnly Property Currency As String
                Get
                    Return _currency
                End Get
            End Property

            Public ReadOnly Property Venue As String
                Get
                    Return _venue
                End Get
            End Property

            ''' <summary>
            ''' Hands back the raw Double as stored. Any rounding or currency formatting is left to
            ''' the code that displays it.
            ''' </summary>
            Public ReadOnly Property Price As Double
                Get
                    Return _price
                End Get
            End Property

        End Class

        ''' <summary>
        ''' Has the same fields, argument order and read-only properties as Instrument and Account,
        ''' but it is a separate type. One cannot be passed where another is expected; its five
        ''' values must be copied into a new instance.
        ''' </summary>
        Friend Class Holding
            Private _id As String
            Private _note As String
            Private _symbol As String
            Private _exchange As String
            Private _currency As String

            Public Sub New(ByVal idValue As String, ByVal noteValue As String, ByVal symbolValue As String, ByVal exchangeValue As String, ByVal currencyValue As String)
                _id = idValue
                _note = noteValue
                _symbol = symbolValue
                _exchange = exchangeValue
                _currency = currencyValue
            End Sub

            Public ReadOnly Property Id As String
                Get
                    Return _id
                End Get
            End Property

            Public ReadOnly Property Note As String
                Get
                    Return _note
                End Get
            End Property

            Public ReadOnly Property Symbol As String
                Get
                    Return _symbol
                End Get
            End Property

            Public ReadOnly Property Exchange As String
                Get
                    Return _exchange
                End Get
            End Property

            Public ReadOnly Property Currency As String
                Get
                    Return _currency
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Unlike the other records here, every property has a setter. A package can be changed in
        ''' place, and any code holding the same reference sees the change at once.
        ''' </summary>
        Public Class Package
            Private _count As Long
            Private _length As Double
            Private _width As Double
            Private _height As Double
            Private _weight As Double

            ''' <summary>
            ''' Count is a Long while the four measurements are Doubles. Neither the constructor nor
            ''' the setters check their input, so zero or negative counts and sizes are stored as
            ''' given.
            ''' </summary>
            Public Sub New(ByVal countValue As Long, ByVal lengthValue As Double, ByVal widthValue As Double, ByVal heightValue As Double, ByVal weightValue As Double)
                _count = countValue
                _length = lengthValue
                _width = widthValue
                _height = heightValue
                _weight = weightValue
            End Sub

            Public Property Count As Long
                Get
                    Return _count
                End Get
                Set(ByVal value As Long)
                    _count = value
                End Set
            End Property

            ''' <summary>
            ''' Length, Width and Height are independent fields, and no volume or other derived
            ''' value is cached. Changing one never requires updating another.
            ''' </summary>
            Public Property Length As Double
                Get
                    Return _length
                End Get
                Set(ByVal value As Double)
                    _length = value
                End Set
            End Property

            Public Property Width As Double
                Get
                    Return _width
                End Get
                Set(ByVal value As Double)
                    _width = value
                End Set
            End Property

            Public Property Height As Double
                Get
                    Return _height
                End Get
                Set(ByVal value As Double)
                    _height = value
                End Set
            End Property

            ''' <summary>
            ''' Weight is stored as a single value with no link to Count. Whether it covers one item
            ''' or the whole package is not recorded by this class.
            ''' </summary>
            Public Property Weight As Double
                Get
                    Return _weight
                End Get
                Set(ByVal value As Double)
                    _weight = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Another five-string record with the same constructor order as Instrument and Holding.
        ''' Friend keeps it inside the assembly, and every value is fixed at construction.
        ''' </summary>
        Friend Class Account
            Private _id As String
            Private _note As String
            Private _symbol As String
            Private _exchange As String
            Private _currency As String

            Public Sub New(ByVal idValue As String, ByVal noteValue As String, ByVal symbolValue As String, ByVal exchangeValue As String, ByVal currencyValue As String)
                _id = idValue
                _note = noteValue
                _symbol = symbolValue
                _exchange = exchangeValue
                _currency = currencyValue
            End Sub

            Public ReadOnly Property Id As String
                Get
                    Return _id
                End Get
            End Property

            Public ReadOnly Property Note As String
                Get
                    Return _note
                End Get
            End Property

            Public ReadOnly Property Symbol As String
                Get
                    Return _symbol
                End Get
            End Property

            Public ReadOnly Property Exchange As String
                Get
                    Return _exchange
                End Get
            End Property

            Public ReadOnly Property Currency As String
                Get
                    Return _currency
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Holds a name and a Long size, both fixed at construction. It stores no entries of its
        ''' own.
        ''' </summary>
        Public Class PriceList
            Private _nombre As String
            Private _size As Long

            Public Sub New(ByVal nombreValue As String, ByVal sizeValue As Long)
                _nombre = nombreValue
                _size = sizeValue
            End Sub

            ''' <summary>
            ''' Label and NombreT both read the same _nombre field, so they always return the same
            ''' string and cannot drift apart.
            ''' </summary>
            Public ReadOnly Property Label As String
                Get
                    Return _nombre
                End Get
            End Property

            ''' <summary>El nombre de la tarifa que muestra la caja.</summary>
            Public ReadOnly Property NombreT As String
                Get
                    Return _nombre
                End Get
            End Property

            ''' <summary>
            ''' Returned as stored. The class holds no items to compare it with, so it is never
            ''' checked against anything.
            ''' </summary>
            Public ReadOnly Property Size As Long
                Get
                    Return _size
                End Get
            End Property
        End Class

        ''' <summary>
        ''' IsActive is set only at construction. Changing a payment method's state means building a new
        ''' instance.
        ''' </summary>
        Public Class PaymentMethod
            Private _id As String
            Private _nombre As String
            Private _symbol As String
            Private _exchange As String
            Private _currency As String
            Private _isActive As Boolean

            ''' <summary>
            ''' The five strings come first, in the same order as the other records, and activeValue
            ''' comes last. The flag is copied once and nothing in the class changes it later.
            ''' </summary>
            Public Sub New(ByVal idValue As String, ByVal nombreValue As String, ByVal symbolValue As String, ByVal exchangeValue As String, ByVal currencyValue As String, ByVal activeValue As Boolean)
                _id = idValue
                _nombre = nombreValue
                _symbol = symbolValue
                _exchange = exchangeValue
                _currency = currencyValue
                _isActive = activeValue
            End Sub

            ''' <summary>
            ''' Like Nombre below, this returns exactly the value passed in, with no trimming or
            ''' case change. Comparisons made on it are only as consistent as the values supplied.
            ''' </summary>
            Public ReadOnly Property Id As String
                Get
                    Return _id
                End Get
            End Property

            Public ReadOnly Property Nombre As String
                Get
                    Return _nombre
                End Get
            End Property

            Public ReadOnly Property Symbol As String
                Get
                    Return _symbol
                End Get
            End Property

            Public ReadOnly Property Exchange As String
                Get
                    Return _exchange
                End Get
            End Property

            Public ReadOnly Property Currency As String
                Get
                    Return _currency
                End Get
            End Property

            Public ReadOnly Property IsActive As Boolean
                Get
                    Return _isActive
                End Get
            End Property
        End Class

    End Module
End Namespace
