' Lo que falta del conjunto de datos tipado InformesDataSet (el .xsd no está): las propiedades de sus columnas,
' las filas de los listados y los tipos de sus eventos, escritos como los que genera el diseñador.
Partial Public Class InformesDataSet

    Partial Public Class InformesDataTable
        ''' <summary>
        ''' Returns the stored column object instead of looking it up by name, so a caller can write
        ''' fila(tabla.Texto1Column) = "x" and index a DataRow directly. A misspelt property then
        ''' fails to compile, whereas fila("Textoo1") would fail only at run time. There is no
        ''' setter, so callers cannot swap the column. They can still change the shared DataColumn's
        ''' own properties, such as Caption, and every later caller sees that change.
        ''' </summary>
        Public ReadOnly Property Texto1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto1
            End Get
        End Property

        ''' <summary>
        ''' Like every accessor in this table, the getter does no check and no lookup; it reads one
        ''' field. Calling it inside a loop over thousands of rows costs only that read, and it
        ''' returns the same object each time while the field is unchanged.
        ''' </summary>
        Public ReadOnly Property Texto2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto2
            End Get
        End Property

        ''' <summary>
        ''' The accessors are independent of one another. Reading Texto3Column does not touch
        ''' Texto2Column or any other field, so they can be called in any order.
        ''' </summary>
        Public ReadOnly Property Texto3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto3
            End Get
        End Property

        Public ReadOnly Property Texto4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto4
            End Get
        End Property

        ''' <summary>
        ''' The Texto accessors come in two runs: Texto1 to Texto20 here, and Texto21 to Texto35
        ''' further down. Their order in the class does not decide where a value lands, because a
        ''' row is indexed by the column object itself and not by position.
        ''' </summary>
        Public ReadOnly Property Texto5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto5
            End Get
        End Property

        Public ReadOnly Property Texto6Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto6
            End Get
        End Property

        Public ReadOnly Property Texto7Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto7
            End Get
        End Property

        Public ReadOnly Property Texto8Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto8
            End Get
        End Property

        Public ReadOnly Property Texto9Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto9
            End Get
        End Property

        ''' <summary>
        ''' The number in each name is part of the name only. Nothing here maps an integer to a
        ''' column, so a caller that wants "the tenth text column" must name Texto10Column itself.
        ''' </summary>
        Public ReadOnly Property Texto10Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto10
            End Get
        End Property

        Public ReadOnly Property Texto11Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto11
            End Get
        End Property

        Public ReadOnly Property Texto12Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto12
            End Get
        End Property

        Public ReadOnly Property Texto13Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto13
            End Get
        End Property

        Public ReadOnly Property Texto14Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto14
            End Get
        End Property

        Public ReadOnly Property Texto15Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto15
            End Get
        End Property

        Public ReadOnly Property Texto16Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto16
            End Get
        End Property

        Public ReadOnly Property Texto17Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto17
            End Get
        End Property

        Public ReadOnly Property Texto18Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto18
            End Get
        End Property

        Public ReadOnly Property Texto19Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto19
            End Get
        End Property

        ''' <summary>
        ''' Texto20 ends the first text run. The next accessor in the class is Numerico1, and the
        ''' text run picks up again at Texto21, after the dates and the extra numeric pair.
        ''' </summary>
        Public ReadOnly Property Texto20Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto20
            End Get
        End Property

        ''' <summary>
        ''' Numerico1 to Numerico20 follow the same pattern. The accessor says nothing about the
        ''' column's DataType. A caller that needs to know whether values are numeric must read
        ''' Numerico1Column.DataType rather than trust the name.
        ''' </summary>
        Public ReadOnly Property Numerico1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico1
            End Get
        End Property

        Public ReadOnly Property Numerico2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico2
            End Get
        End Property

        Public ReadOnly Property Numerico3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico3
            End Get
        End Property

        Public ReadOnly Property Numerico4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico4
            End Get
        End Property

        Public ReadOnly Property Numerico5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico5
            End Get
        End Property

        Public ReadOnly Property Numerico6Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico6
            End Get
        End Property

        Public ReadOnly Property Numerico7Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico7
            End Get
        End Property

        Public ReadOnly Property Numerico8Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico8
            End Get
        End Property

        Public ReadOnly Property Numerico9Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico9
            End Get
        End Property

        Public ReadOnly Property Numerico10Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico10
            End Get
        End Property

        ''' <summary>
        ''' Each getter returns its own field. A copy-paste slip that pointed Numerico11Column at
        ''' another field would hand callers the wrong column without any error, so edit these one
        ''' at a time.
        ''' </summary>
        Public ReadOnly Property Numerico11Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico11
            End Get
        End Property

        Public ReadOnly Property Numerico12Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico12
            End Get
        End Property

        Public ReadOnly Property Numerico13Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico13
            End Get
        End Property

        Public ReadOnly Property Numerico14Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico14
            End Get
        End Property

        Public ReadOnly Property Numerico15Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico15
            End Get
        End Property

        Public ReadOnly Property Numerico16Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico16
            End Get
        End Property

        Public ReadOnly Property Numerico17Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico17
            End Get
        End Property

        Public ReadOnly Property Numerico18Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico18
            End Get
        End Property

        Public ReadOnly Property Numerico19Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico19
            End Get
        End Property

        ''' <summary>
        ''' Numerico20 ends the first numeric run. Numerico21 and Numerico22 come later, after the
        ''' five date accessors.
        ''' </summary>
        Public ReadOnly Property Numerico20Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico20
            End Get
        End Property

        ''' <summary>
        ''' Memo1 stands alone between the numeric and date runs; Memo2 to Memo5 appear much later.
        ''' Reading fila(tabla.Memo1Column) on a DBNull cell returns DBNull.Value, not Nothing or
        ''' "". Callers that join it into text should test IsDBNull first, as cargarEmpresa does for
        ''' its Config field.
        ''' </summary>
        Public ReadOnly Property Memo1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo1
            End Get
        End Property

        ''' <summary>
        ''' Fecha1 to Fecha5 form one unbroken run. The caller gets only the column and must convert
        ''' the value itself, for example CDate(fila(tabla.Fecha1Column)). That call throws
        ''' InvalidCastException when the cell holds DBNull.
        ''' </summary>
        Public ReadOnly Property Fecha1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha1
            End Get
        End Property

        Public ReadOnly Property Fecha2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha2
            End Get
        End Property

        Public ReadOnly Property Fecha3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha3
            End Get
        End Property

        Public ReadOnly Property Fecha4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha4
            End Get
        End Property

        ''' <summary>
        ''' Fecha5 ends the date family, five accessors in all.
        ''' </summary>
        Public ReadOnly Property Fecha5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha5
            End Get
        End Property

        ''' <summary>
        ''' Numerico21 and Numerico22 continue the numeric family after the dates. A loop that
        ''' builds names as "Numerico" &amp; i and stops at 20 misses these two; its upper bound
        ''' must be 22.
        ''' </summary>
        Public ReadOnly Property Numerico21Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico21
            End Get
        End Property

        Public ReadOnly Property Numerico22Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico22
            End Get
        End Property

        ''' <summary>
        ''' Texto21 restarts the text family and runs without a gap to Texto35. Together with the
        ''' first run, that makes thirty-five text accessors.
        ''' </summary>
        Public ReadOnly Property Texto21Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto21
            End Get
        End Property

        Public ReadOnly Property Texto22Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto22
            End Get
        End Property

        Public ReadOnly Property Texto23Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto23
            End Get
        End Property

        Public ReadOnly Property Texto24Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto24
            End Get
        End Property

        Public ReadOnly Property Texto25Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto25
            End Get
        End Property

        Public ReadOnly Property Texto26Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto26
            End Get
        End Property

        Public ReadOnly Property Texto27Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto27
            End Get
        End Property

        Public ReadOnly Property Texto28Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto28
            End Get
        End Property

        Public ReadOnly Property Texto29Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto29
            End Get
        End Property

        Public ReadOnly Property Texto30Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto30
            End Get
        End Property

        Public ReadOnly Property Texto31Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto31
            End Get
        End Property

        Public ReadOnly Property Texto32Column As Global.System.Data.DataColumn
            Get
                ' As with the others, this returns the reference as it is. If the field is still
                ' Nothing, callers receive Nothing and must not use it as a row index.
                Return Me.columnTexto32
            End Get
        End Property

        Public ReadOnly Property Texto33Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto33
            End Get
        End Property

        Public ReadOnly Property Texto34Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto34
            End Get
        End Property

        Public ReadOnly Property Texto35Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto35
            End Get
        End Property

        ''' <summary>
        ''' Memo2 to Memo5 complete the memo family started by Memo1, five in total, split across
        ''' the class.
        ''' </summary>
        Public ReadOnly Property Memo2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo2
            End Get
        End Property

        Public ReadOnly Property Memo3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo3
            End Get
        End Property

        Public ReadOnly Property Memo4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo4
            End Get
        End Property

        Public ReadOnly Property Memo5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo5
            End Get
        End Property

        ''' <summary>
        ''' Entero1 to Entero3, then Doble1 and Doble2, are the last accessors of this table. That
        ''' gives 72 in all: 35 Texto, 22 Numerico, 5 Memo, 5 Fecha, 3 Entero and 2 Doble.
        ''' </summary>
        Public ReadOnly Property Entero1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnEntero1
            End Get
        End Property

        Public ReadOnly Property Entero2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnEntero2
            End Get
        End Property

        Public ReadOnly Property Entero3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnEntero3
            End Get
        End Property

        Public ReadOnly Property Doble1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnDoble1
            End Get
        End Property

        ''' <summary>
        ''' SubInformesDataTable below has accessors with exactly these names, in this order, but
        ''' each one returns its own table's column. Passing InformesDataTable's Doble2Column to a
        ''' SubInformesRow's indexer throws ArgumentException, because that column belongs to a
        ''' different table.
        ''' </summary>
        Public ReadOnly Property Doble2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnDoble2
            End Get
        End Property

    End Class

    Partial Public Class ListadoAnalisisCorporalDataTable
        ''' <summary>
        ''' ClienteColumn also exists on ListadoAnalisisFacial2DataTable and
        ''' ListadoDiagnosticoDataTable. These are three separate DataColumn objects, one per table,
        ''' and a DataRow rejects a column from another table. Each listing's Cliente must therefore
        ''' be read with the accessor of the table the row came from.
        ''' </summary>
        Public ReadOnly Property ClienteColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCliente
            End Get
        End Property

        ''' <summary>
        ''' The CT accessors, like the CE, RT and ET ones below, are plain independent columns.
        ''' Nothing in this class groups them, checks that only one of a group is set, or derives
        ''' one from another.
        ''' </summary>
        Public ReadOnly Property CTcompactaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCTcompacta
            End Get
        End Property

        Public ReadOnly Property CTrelajadaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCTrelajada
            End Get
        End Property

        Public ReadOnly Property CTdesigualColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCTdesigual
            End Get
        End Property

        Public ReadOnly Property CTedemaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCTedema
            End Get
        End Property

        ''' <summary>
        ''' Adiposidad sits between the CT and CE name groups. It has no prefix and belongs to
        ''' neither group as far as this code is concerned.
        ''' </summary>
        Public ReadOnly Property AdiposidadColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAdiposidad
            End Get
        End Property

        Public ReadOnly Property CEedematosaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCEedematosa
            End Get
        End Property

        Public ReadOnly Property CEfibrosaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCEfibrosa
            End Get
        End Property

        Public ReadOnly Property CEesderoticaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCEesderotica
            End Get
        End Property

        ''' <summary>
        ''' CelulitisLoc, RelajacionLoc and EstriasLoc each close their prefix group with a Loc
        ''' column. Each is still an ordinary accessor with no tie to its neighbours.
        ''' </summary>
        Public ReadOnly Property CelulitisLocColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCelulitisLoc
            End Get
        End Property

        Public ReadOnly Property RTligeraColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRTligera
            End Get
        End Property

        Public ReadOnly Property RTmediaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRTmedia
            End Get
        End Property

        Public ReadOnly Property RTfuerteColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRTfuerte
            End Get
        End Property

        Public ReadOnly Property RTmuscularColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRTmuscular
            End Get
        End Property

        Public ReadOnly Property RelajacionLocColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRelajacionLoc
            End Get
        End Property

        Public ReadOnly Property ETblancasColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnETblancas
            End Get
        End Property

        Public ReadOnly Property ETrosadasColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnETrosadas
            End Get
        End Property

        Public ReadOnly Property EstriasLocColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnEstriasLoc
            End Get
        End Property

        ''' <summary>
        ''' To this code, Peso, PesoIdeal and PesoDeseado are three unrelated columns. No difference
        ''' or ratio between them is worked out here, so any such figure must be computed by the
        ''' caller from the indexed values.
        ''' </summary>
        Public ReadOnly Property PesoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnPeso
            End Get
        End Property

        Public ReadOnly Property PesoIdealColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnPesoIdeal
            End Get
        End Property

        Public ReadOnly Property PesoDeseadoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnPesoDeseado
            End Get
        End Property

        ''' <summary>
        ''' From here on, each body part has an Inicio, a Fin and a Cn accessor. There are eight
        ''' parts, from Cintura to Tobillos. The three are only returned, never combined, so a move
        ''' from Inicio 80 to Fin 74 is not turned into 6 by anything in this class.
        ''' </summary>
        Public ReadOnly Property CinturaInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCinturaInicio
            End Get
        End Property

        Public ReadOnly Property CinturaFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCinturaFin
            End Get
        End Property

        ''' <summary>
        ''' Every part repeats the order Inicio, Fin, Cn. The 24 measurement accessors from
        ''' CinturaInicio to TobillosCn can therefore be read in step, three per part.
        ''' </summary>
        Public ReadOnly Property CinturaCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCinturaCn
            End Get
        End Property

        Public ReadOnly Property CaderasInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCaderasInicio
            End Get
        End Property

        Public ReadOnly Property CaderasFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCaderasFin
            End Get
        End Property

        Public ReadOnly Property CaderasCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCaderasCn
            End Get
        End Property

        Public ReadOnly Property NalgasInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnNalgasInicio
            End Get
        End Property

        Public ReadOnly Property NalgasFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnNalgasFin
            End Get
        End Property

        Public ReadOnly Property NalgasCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnNalgasCn
            End Get
        End Property

        ''' <summary>
        ''' Gluteo is spelt without an accent and stands apart from Nalgas just above. The two sets
        ''' of three are separate columns.
        ''' </summary>
        Public ReadOnly Property GluteoInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnGluteoInicio
            End Get
        End Property

        Public ReadOnly Property GluteoFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnGluteoFin
            End Get
        End Property

        Public ReadOnly Property GluteoCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnGluteoCn
            End Get
        End Property

        Public ReadOnly Property MuslosInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnMuslosInicio
            End Get
        End Property

        Public ReadOnly Property MuslosFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnMuslosFin
            End Get
        End Property

        Public ReadOnly Property MuslosCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnMuslosCn
            End Get
        End Property

        Public ReadOnly Property RodillasInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRodillasInicio
            End Get
        End Property

        Public ReadOnly Property RodillasFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRodillasFin
            End Get
        End Property

        Public ReadOnly Property RodillasCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRodillasCn
            End Get
        End Property

        Public ReadOnly Property PantorrillasInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnPantorrillasInicio
            End Get
        End Property

        Public ReadOnly Property PantorrillasFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnPantorrillasFin
            End Get
        End Property

        Public ReadOnly Property PantorrillasCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnPantorrillasCn
            End Get
        End Property

        Public ReadOnly Property TobillosInicioColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTobillosInicio
            End Get
        End Property

        Public ReadOnly Property TobillosFinColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTobillosFin
            End Get
        End Property

        Public ReadOnly Property TobillosCnColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTobillosCn
            End Get
        End Property

        ''' <summary>
        ''' TejidoColumn is the last accessor of the corporal listing. It stands on its own after
        ''' the measurement triples.
        ''' </summary>
        Public ReadOnly Property TejidoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTejido
            End Get
        End Property

    End Class

    Partial Public Class ListadoAnalisisFacial2DataTable
        ''' <summary>
        ''' Like the other two listings, the facial listing starts with a Cliente accessor. The rest
        ''' keep their short names as they are and carry no type information; the cell type must be
        ''' read from the returned column.
        ''' </summary>
        Public ReadOnly Property ClienteColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCliente
            End Get
        End Property

        Public ReadOnly Property GPielColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnGPiel
            End Get
        End Property

        Public ReadOnly Property DescamacionColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnDescamacion
            End Get
        End Property

        Public ReadOnly Property AMEnrojColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAMEnroj
            End Get
        End Property

        Public ReadOnly Property AMCdiColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAMCdi
            End Get
        End Property

        Public ReadOnly Property AMCapColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAMCap
            End Get
        End Property

        Public ReadOnly Property ManchaPColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnManchaP
            End Get
        End Property

        Public ReadOnly Property FRostroColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFRostro
            End Get
        End Property

        Public ReadOnly Property FOvaloColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFOvalo
            End Get
        End Property

        Public ReadOnly Property FCuelloColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFCuello
            End Get
        End Property

        ''' <summary>
        ''' AGPu, AGPa, AGCi, AGMa and AGVe share one prefix, and RPEnrB, RPEnrP and RPBr share
        ''' another. The grouping exists in the names only; each getter returns its own field with
        ''' no link to the others.
        ''' </summary>
        Public ReadOnly Property AGPuColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAGPu
            End Get
        End Property

        Public ReadOnly Property AGPaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAGPa
            End Get
        End Property

        Public ReadOnly Property AGCiColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAGCi
            End Get
        End Property

        Public ReadOnly Property AGMaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAGMa
            End Get
        End Property

        Public ReadOnly Property AGVeColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAGVe
            End Get
        End Property

        Public ReadOnly Property RPEnrBColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRPEnrB
            End Get
        End Property

        Public ReadOnly Property RPEnrPColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRPEnrP
            End Get
        End Property

        ''' <summary>
        ''' RPBrColumn is the last column accessor of this listing. Its row type,
        ''' ListadoAnalisisFacial2Row, appears further down with a constructor that ties each row to
        ''' this table.
        ''' </summary>
        Public ReadOnly Property RPBrColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnRPBr
            End Get
        End Property

    End Class

    Partial Public Class ListadoDiagnosticoDataTable
        ''' <summary>
        ''' The diagnosis listing holds identifying fields (Cliente, Centro, Codigo, Fecha, Nombre
        ''' and contact details) and, further down, habit fields. All of them are exposed the same
        ''' way, as the bare DataColumn.
        ''' </summary>
        Public ReadOnly Property ClienteColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCliente
            End Get
        End Property

        Public ReadOnly Property CentroColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCentro
            End Get
        End Property

        ''' <summary>
        ''' Holding the column object lets a caller filter or sort by it without writing its name by
        ''' hand, for example tabla.Select(tabla.CodigoColumn.ColumnName &amp; " = 5").
        ''' </summary>
        Public ReadOnly Property CodigoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigo
            End Get
        End Property

        Public ReadOnly Property FechaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha
            End Get
        End Property

        Public ReadOnly Property NombreColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnNombre
            End Get
        End Property

        Public ReadOnly Property DireccionColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnDireccion
            End Get
        End Property

        Public ReadOnly Property CiudadColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCiudad
            End Get
        End Property

        ''' <summary>
        ''' TelPersonal and TelProfesional are two independent columns. Neither one is used as a
        ''' fallback for the other here.
        ''' </summary>
        Public ReadOnly Property TelPersonalColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTelPersonal
            End Get
        End Property

        Public ReadOnly Property TelProfesionalColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTelProfesional
            End Get
        End Property

        ''' <summary>
        ''' FechaNacimiento is a separate column from Fecha above. No age or other value is computed
        ''' from it in this class.
        ''' </summary>
        Public ReadOnly Property FechaNacimientoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnFechaNacimiento
            End Get
        End Property

        Public ReadOnly Property TrabajoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTrabajo
            End Get
        End Property

        Public ReadOnly Property DesayunoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnDesayuno
            End Get
        End Property

        Public ReadOnly Property ComidaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnComida
            End Get
        End Property

        Public ReadOnly Property CenaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCena
            End Get
        End Property

        Public ReadOnly Property MediaManianaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnMediaManiana
            End Get
        End Property

        Public ReadOnly Property MeriendaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnMerienda
            End Get
        End Property

        ''' <summary>
        ''' AguaCantidad and AguaLitros are two independent columns, and this class converts neither
        ''' into the other.
        ''' </summary>
        Public ReadOnly Property AguaCantidadColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAguaCantidad
            End Get
        End Property

        Public ReadOnly Property AguaLitrosColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAguaLitros
            End Get
        End Property

        Public ReadOnly Property CafeColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnCafe
            End Get
        End Property

        ''' <summary>
        ''' Comentario1 and Comentario2 sit after different habit groups. Each is its own column,
        ''' with no shared text between them.
        ''' </summary>
        Public ReadOnly Property Comentario1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnComentario1
            End Get
        End Property

        Public ReadOnly Property TabacoColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnTabaco
            End Get
        End Property

        Public ReadOnly Property AlcoholColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnAlcohol
            End Get
        End Property

        Public ReadOnly Property Comentario2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnComentario2
            End Get
        End Property

        Public ReadOnly Property HabitoIntestinalColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnHabitoIntestinal
            End Get
        End Property

        Public ReadOnly Property HabMitadManianaColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnHabMitadManiana
            End Get
        End Property

        ''' <summary>
        ''' Digestiones is the last accessor of the diagnosis listing. Its row type and event types
        ''' follow later in this file.
        ''' </summary>
        Public ReadOnly Property DigestionesColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnDigestiones
            End Get
        End Property

    End Class

    Partial Public Class SubInformesDataTable
        ''' <summary>
        ''' SubInformesDataTable matches InformesDataTable one accessor for one: 72 in all, in the
        ''' same order. Code written against these property names can be pointed at either table,
        ''' provided each column is used only with rows of the table it came from.
        ''' </summary>
        Public ReadOnly Property Texto1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto1
            End Get
        End Property

        Public ReadOnly Property Texto2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto2
            End Get
        End Property

        Public ReadOnly Property Texto3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto3
            End Get
        End Property

        Public ReadOnly Property Texto4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto4
            End Get
        End Property

        Public ReadOnly Property Texto5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto5
            End Get
        End Property

        Public ReadOnly Property Texto6Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto6
            End Get
        End Property

        Public ReadOnly Property Texto7Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto7
            End Get
        End Property

        Public ReadOnly Property Texto8Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto8
            End Get
        End Property

        Public ReadOnly Property Texto9Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto9
            End Get
        End Property

        Public ReadOnly Property Texto10Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto10
            End Get
        End Property

        Public ReadOnly Property Texto11Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto11
            End Get
        End Property

        Public ReadOnly Property Texto12Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto12
            End Get
        End Property

        Public ReadOnly Property Texto13Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto13
            End Get
        End Property

        Public ReadOnly Property Texto14Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto14
            End Get
        End Property

        Public ReadOnly Property Texto15Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto15
            End Get
        End Property

        Public ReadOnly Property Texto16Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto16
            End Get
        End Property

        Public ReadOnly Property Texto17Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto17
            End Get
        End Property

        Public ReadOnly Property Texto18Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto18
            End Get
        End Property

        Public ReadOnly Property Texto19Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto19
            End Get
        End Property

        Public ReadOnly Property Texto20Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto20
            End Get
        End Property

        ''' <summary>
        ''' As in InformesDataTable, the Numerico run is split: 1 to 20 here, and 21 to 22 after the
        ''' Fecha accessors.
        ''' </summary>
        Public ReadOnly Property Numerico1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico1
            End Get
        End Property

        Public ReadOnly Property Numerico2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico2
            End Get
        End Property

        Public ReadOnly Property Numerico3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico3
            End Get
        End Property

        Public ReadOnly Property Numerico4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico4
            End Get
        End Property

        Public ReadOnly Property Numerico5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico5
            End Get
        End Property

        Public ReadOnly Property Numerico6Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico6
            End Get
        End Property

        Public ReadOnly Property Numerico7Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico7
            End Get
        End Property

        Public ReadOnly Property Numerico8Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico8
            End Get
        End Property

        Public ReadOnly Property Numerico9Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico9
            End Get
        End Property

        Public ReadOnly Property Numerico10Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico10
            End Get
        End Property

        Public ReadOnly Property Numerico11Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico11
            End Get
        End Property

        Public ReadOnly Property Numerico12Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico12
            End Get
        End Property

        Public ReadOnly Property Numerico13Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico13
            End Get
        End Property

        Public ReadOnly Property Numerico14Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico14
            End Get
        End Property

        Public ReadOnly Property Numerico15Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico15
            End Get
        End Property

        Public ReadOnly Property Numerico16Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico16
            End Get
        End Property

        Public ReadOnly Property Numerico17Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico17
            End Get
        End Property

        Public ReadOnly Property Numerico18Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico18
            End Get
        End Property

        Public ReadOnly Property Numerico19Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico19
            End Get
        End Property

        Public ReadOnly Property Numerico20Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico20
            End Get
        End Property

        ''' <summary>
        ''' Memo1 again stands alone between the numeric and date runs, matching the main table's
        ''' layout.
        ''' </summary>
        Public ReadOnly Property Memo1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo1
            End Get
        End Property

        ''' <summary>
        ''' The five date accessors run from here to Fecha5 with no gap. The caller converts each
        ''' value and must allow for DBNull.
        ''' </summary>
        Public ReadOnly Property Fecha1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha1
            End Get
        End Property

        Public ReadOnly Property Fecha2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha2
            End Get
        End Property

        Public ReadOnly Property Fecha3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha3
            End Get
        End Property

        Public ReadOnly Property Fecha4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha4
            End Get
        End Property

        Public ReadOnly Property Fecha5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnFecha5
            End Get
        End Property

        ''' <summary>
        ''' As in Informes, the extra numeric pair comes after Fecha5 and before the second text
        ''' run.
        ''' </summary>
        Public ReadOnly Property Numerico21Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico21
            End Get
        End Property

        Public ReadOnly Property Numerico22Column As Global.System.Data.DataColumn
            Get
                Return Me.columnNumerico22
            End Get
        End Property

        ''' <summary>
        ''' Texto21 to Texto35 complete the text family in this table as well.
        ''' </summary>
        Public ReadOnly Property Texto21Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto21
            End Get
        End Property

        Public ReadOnly Property Texto22Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto22
            End Get
        End Property

        Public ReadOnly Property Texto23Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto23
            End Get
        End Property

        Public ReadOnly Property Texto24Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto24
            End Get
        End Property

        Public ReadOnly Property Texto25Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto25
            End Get
        End Property

        Public ReadOnly Property Texto26Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto26
            End Get
        End Property

        Public ReadOnly Property Texto27Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto27
            End Get
        End Property

        Public ReadOnly Property Texto28Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto28
            End Get
        End Property

        Public ReadOnly Property Texto29Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto29
            End Get
        End Property

        Public ReadOnly Property Texto30Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto30
            End Get
        End Property

        Public ReadOnly Property Texto31Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto31
            End Get
        End Property

        Public ReadOnly Property Texto32Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto32
            End Get
        End Property

        Public ReadOnly Property Texto33Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto33
            End Get
        End Property

        Public ReadOnly Property Texto34Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto34
            End Get
        End Property

        Public ReadOnly Property Texto35Column As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto35
            End Get
        End Property

        Public ReadOnly Property Memo2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo2
            End Get
        End Property

        Public ReadOnly Property Memo3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo3
            End Get
        End Property

        Public ReadOnly Property Memo4Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo4
            End Get
        End Property

        Public ReadOnly Property Memo5Column As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo5
            End Get
        End Property

        Public ReadOnly Property Entero1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnEntero1
            End Get
        End Property

        Public ReadOnly Property Entero2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnEntero2
            End Get
        End Property

        Public ReadOnly Property Entero3Column As Global.System.Data.DataColumn
            Get
                Return Me.columnEntero3
            End Get
        End Property

        Public ReadOnly Property Doble1Column As Global.System.Data.DataColumn
            Get
                Return Me.columnDoble1
            End Get
        End Property

        ''' <summary>
        ''' Doble2 closes the SubInformes accessors. The rest of the file covers each table's
        ''' events, row constructors and event-argument types.
        ''' </summary>
        Public ReadOnly Property Doble2Column As Global.System.Data.DataColumn
            Get
                Return Me.columnDoble2
            End Get
        End Property

    End Class

    Partial Public Class InformesDataTable
        ''' <summary>
        ''' This event uses the delegate declared below, so a handler receives an
        ''' InformesRowChangeEvent and reads e.Row as an InformesRow with no cast. Attach a handler
        ''' with AddHandler tabla.InformesRowChanging, AddressOf Manejador; its parameters must fit
        ''' (Object, InformesRowChangeEvent). With no handler attached, RaiseEvent on it does
        ''' nothing.
        ''' </summary>
        Public Event InformesRowChanging As InformesRowChangeEventHandler
        ''' <summary>
        ''' Each of these four events keeps its own list of handlers. A handler attached to one does
        ''' not run when another is raised.
        ''' </summary>
        Public Event InformesRowChanged As InformesRowChangeEventHandler
        ''' <summary>
        ''' Deleting and Deleted use the same delegate and argument type as the change events. A
        ''' shared handler can tell them apart only by which event it was attached to, or by
        ''' e.Action.
        ''' </summary>
        Public Event InformesRowDeleting As InformesRowChangeEventHandler
        ''' <summary>
        ''' In Visual Basic, only code inside InformesDataTable can RaiseEvent these. Outside code
        ''' can only add or remove handlers.
        ''' </summary>
        Public Event InformesRowDeleted As InformesRowChangeEventHandler
    End Class

    Partial Public Class InformesRow
        ''' <summary>
        ''' DataRowBuilder has no public constructor; the DataTable machinery hands it out. This
        ''' Friend constructor therefore runs when a table builds a new row, not from ordinary code
        ''' in other assemblies.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' This line must follow MyBase.New, which binds the row to its table; only then does
            ' Me.Table hold the owner. The typed reference is stored once so later reads need no
            ' cast. It throws InvalidCastException if the owning table is not an
            ' InformesDataTable.
            Me.tableInformes = CType(Me.Table, InformesDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' The (sender, e) shape follows the .NET event pattern, with e typed as InformesRowChangeEvent
    ''' instead of the general DataRowChangeEventArgs.
    ''' </summary>
    Public Delegate Sub InformesRowChangeEventHandler(ByVal sender As Object, ByVal e As InformesRowChangeEvent)

    ''' <summary>
    ''' This class derives directly from EventArgs, not from DataRowChangeEventArgs. A handler whose
    ''' second parameter is DataRowChangeEventArgs therefore cannot be attached to the typed events
    ''' above.
    ''' </summary>
    Public Class InformesRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Both fields are set only in the constructor and exposed read-only, so the pair cannot
        ''' change after creation. The row object itself stays editable, and a handler that edits
        ''' e.Row edits that same row.
        ''' </summary>
        Private eventRow As InformesRow
        ''' <summary>
        ''' Holds one DataRowAction value, such as Add, Change, Delete or Commit, taken as given at
        ''' construction.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Accepts any row, Nothing included, because no check is made. A handler should not assume
        ''' e.Row is set unless the code raising the event ensures it.
        ''' </summary>
        Public Sub New(ByVal row As InformesRow, ByVal action As Global.System.Data.DataRowAction)
            ' Calls EventArgs' parameterless constructor. EventArgs carries no data of its own, so
            ' all the state is in the two fields.
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Typed as InformesRow, so a handler can use the row without casting from DataRow.
        ''' </summary>
        Public ReadOnly Property Row As InformesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Returns the action exactly as it was passed in. Comparing it with DataRowAction.Delete,
        ''' for example, tells a shared handler which kind of change it is seeing.
        ''' </summary>
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class ListadoAnalisisCorporalDataTable
        ''' <summary>
        ''' The same four events as InformesDataTable, typed with the corporal listing's delegate,
        ''' so e.Row arrives as a ListadoAnalisisCorporalRow.
        ''' </summary>
        Public Event ListadoAnalisisCorporalRowChanging As ListadoAnalisisCorporalRowChangeEventHandler
        Public Event ListadoAnalisisCorporalRowChanged As ListadoAnalisisCorporalRowChangeEventHandler
        Public Event ListadoAnalisisCorporalRowDeleting As ListadoAnalisisCorporalRowChangeEventHandler
        Public Event ListadoAnalisisCorporalRowDeleted As ListadoAnalisisCorporalRowChangeEventHandler
    End Class

    Partial Public Class ListadoAnalisisCorporalRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' A typed reference to the owning table. It is filled once in the constructor below, so
        ''' later reads need not cast Me.Table.
        ''' </summary>
        Private tableListadoAnalisisCorporal As ListadoAnalisisCorporalDataTable

        ''' <summary>
        ''' Can be called only with a DataRowBuilder from the DataTable machinery. Friend keeps
        ''' other assemblies from calling it directly.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Must come after MyBase.New, which sets Table. The cast throws InvalidCastException
            ' if the row's table is not a ListadoAnalisisCorporalDataTable.
            Me.tableListadoAnalisisCorporal = CType(Me.Table, ListadoAnalisisCorporalDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' The delegate for the corporal listing's four row events. A handler must accept (Object,
    ''' ListadoAnalisisCorporalRowChangeEvent).
    ''' </summary>
    Public Delegate Sub ListadoAnalisisCorporalRowChangeEventHandler(ByVal sender As Object, ByVal e As ListadoAnalisisCorporalRowChangeEvent)

    ''' <summary>
    ''' The same fixed pair of row and action as InformesRowChangeEvent, with Row typed for the
    ''' corporal listing.
    ''' </summary>
    Public Class ListadoAnalisisCorporalRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ListadoAnalisisCorporalRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores both arguments as given, with no null check on row.
        ''' </summary>
        Public Sub New(ByVal row As ListadoAnalisisCorporalRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row As ListadoAnalisisCorporalRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only; the value is always the one passed to the constructor.
        ''' </summary>
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class ListadoAnalisisFacial2Row
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Filled once in the constructor from Me.Table, so a facial listing row holds its table
        ''' already typed.
        ''' </summary>
        Private tableListadoAnalisisFacial2 As ListadoAnalisisFacial2DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast fails with InvalidCastException if the builder belongs to any table other
            ' than a ListadoAnalisisFacial2DataTable.
            Me.tableListadoAnalisisFacial2 = CType(Me.Table, ListadoAnalisisFacial2DataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Handlers take (Object, ListadoAnalisisFacial2RowChangeEvent). A method written for another
    ''' listing's argument type cannot be attached.
    ''' </summary>
    Public Delegate Sub ListadoAnalisisFacial2RowChangeEventHandler(ByVal sender As Object, ByVal e As ListadoAnalisisFacial2RowChangeEvent)

    ''' <summary>
    ''' Derives directly from EventArgs and carries only the typed row and the DataRowAction.
    ''' </summary>
    Public Class ListadoAnalisisFacial2RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ListadoAnalisisFacial2Row
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Keeps the row and action exactly as given. Nothing here checks them or copies the row.
        ''' </summary>
        Public Sub New(ByVal row As ListadoAnalisisFacial2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' No cast is needed, since the property already has the facial listing row type.
        ''' </summary>
        Public ReadOnly Property Row As ListadoAnalisisFacial2Row
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class ListadoDiagnosticoRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' A typed reference to the owner for diagnosis rows. It is set in the constructor and not
        ''' reassigned in this class.
        ''' </summary>
        Private tableListadoDiagnostico As ListadoDiagnosticoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Runs after MyBase.New for the same reason as in the other rows: before that call,
            ' Me.Table is not yet the owner.
            Me.tableListadoDiagnostico = CType(Me.Table, ListadoDiagnosticoDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Handlers for diagnosis rows must accept (Object, ListadoDiagnosticoRowChangeEvent).
    ''' </summary>
    Public Delegate Sub ListadoDiagnosticoRowChangeEventHandler(ByVal sender As Object, ByVal e As ListadoDiagnosticoRowChangeEvent)

    ''' <summary>
    ''' A read-only pair of the diagnosis row and its DataRowAction, built the same way as the other
    ''' listings' argument types.
    ''' </summary>
    Public Class ListadoDiagnosticoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ListadoDiagnosticoRow
        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As ListadoDiagnosticoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Returns the row passed to the constructor, typed as ListadoDiagnosticoRow.
        ''' </summary>
        Public ReadOnly Property Row As ListadoDiagnosticoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Returns the recorded action unchanged.
        ''' </summary>
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class SubInformesDataTable
        ''' <summary>
        ''' The same four events as InformesDataTable, but with SubInformes types. A handler written
        ''' for Informes events does not fit here, even though the two tables have identical column
        ''' accessors.
        ''' </summary>
        Public Event SubInformesRowChanging As SubInformesRowChangeEventHandler
        Public Event SubInformesRowChanged As SubInformesRowChangeEventHandler
        Public Event SubInformesRowDeleting As SubInformesRowChangeEventHandler
        Public Event SubInformesRowDeleted As SubInformesRowChangeEventHandler
    End Class

    Partial Public Class SubInformesRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Casts the owning table once after MyBase.New and throws InvalidCastException if that
            ' table is not a SubInformesDataTable.
            Me.tableSubInformes = CType(Me.Table, SubInformesDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' Handlers must accept (Object, SubInformesRowChangeEvent). A handler written for
    ''' InformesRowChangeEvent cannot be attached, because the two argument types are unrelated.
    ''' </summary>
    Public Delegate Sub SubInformesRowChangeEventHandler(ByVal sender As Object, ByVal e As SubInformesRowChangeEvent)

    ''' <summary>
    ''' The last event-argument type in the file. Like the others, it is a read-only pair of row and
    ''' action.
    ''' </summary>
    Public Class SubInformesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As SubInformesRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row and action as given, with no check on either.
        ''' </summary>
        Public Sub New(ByVal row As SubInformesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Typed as SubInformesRow, so handlers need no cast.
        ''' </summary>
        Public ReadOnly Property Row As SubInformesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Returns the DataRowAction recorded when the object was built.
        ''' </summary>
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
