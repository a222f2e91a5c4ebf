' Stores station records and SMS messages in two SQLite files, historicos.db3 and sms.db3, each
' used through a BaseDatos handle. A caller opens a handle with abrir_historicos or abrir_sms. In
' read mode the open runs a SELECT and leaves its reader on the first row, for fila_siguiente_*,
' Forward_historicos and obtener_dato_BD. In write mode the open begins a transaction that
' add_historico_bd or add_sms_bd fill and the matching cerrar_base_datos_* commits. One
' process-wide reader/writer lock per file keeps row steps apart from inserts and commits. Other
' routines create either table, delete rows older than some months, and copy rows from Jet .mdb
' files into the SQLite files.
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Data.OleDb
Imports System.Data.SQLite

Module bd

    ''' <summary>
    ''' One lock per database file, shared by every handle in the process. Queries and row steps
    ''' take the reader side; inserts and commits take the writer side. Through these routines, a
    ''' row step on a file therefore waits for an insert or commit on the same file, and the other
    ''' way round.
    ''' </summary>
    Private rwl_Historicos As New System.Threading.ReaderWriterLock()
    Private rwl_SMS As New System.Threading.ReaderWriterLock()
    ''' <summary>
    ''' Folder used by crear_bd_*, BorrarRegistrosBDCaducados and the .mdb imports. The abrir_*
    ''' functions read their folder from the saved BD_Path setting instead, so both must name the
    ''' same folder for an open and a creation to reach the same file.
    ''' </summary>
    Public BDPath As String

    ''' <summary>
    ''' The connection string of a database file in Carpeta, in the system's own separators: the
    ''' native SQLite library takes no "\" for a folder.
    ''' </summary>
    Private Function FuenteDatos(ByVal Carpeta As String, ByVal Fichero As String) As String
        ' Carpeta "datos" with Fichero "sms.db3" gives "Data Source=datos\sms.db3;" where the
        ' separator is "\", and "Data Source=datos/sms.db3;" where it is "/".
        Return "Data Source=" & (Carpeta & "\" & Fichero).Replace("\"c, IO.Path.DirectorySeparatorChar) & ";"
    End Function

    ''' <summary>
    ''' Selects what abrir_historicos and abrir_sms do: Lectura runs a SELECT and keeps its reader,
    ''' while Escritura begins a transaction that the matching cerrar_* commits.
    ''' </summary>
    Public Enum LecturaEscritura
        Escritura
        Lectura
    End Enum

    Public Enum MaximoMinimo
        Minimo
        Maximo
    End Enum

    Public Enum TipoBaseDatos
        SMS
        Historicos
    End Enum

    ''' <summary>
    ''' Both abrir_* functions turn PrimeroMasReciente into ORDER BY Fecha ASC and PrimeroMasAntiguo
    ''' into DESC.
    ''' </summary>
    Public Enum MetodoOrdenacionBD
        PrimeroMasReciente
        PrimeroMasAntiguo
    End Enum

    Public Enum ModoLecturaSMS
        Todos
        Leidos
        NoLeidos
    End Enum

    ''' <summary>
    ''' Selects which file BorrarRegistrosBDCaducados deletes from.
    ''' </summary>
    Public Enum ModoBorradoRegistrosCaducados
        Historicos
        SMS
    End Enum

    ''' <summary>
    ''' Handle carried from an abrir_* call through row steps and inserts to the matching cerrar_*.
    ''' It is a Structure, so every routine takes it ByRef; that way the connection, reader and
    ''' transaction set inside reach the caller's copy. transaccion stays Nothing in read mode,
    ''' which is how cerrar_* tells the two modes apart.
    ''' </summary>
    Public Structure BaseDatos
        Public SQLconnect As SQLiteConnection
        Public SQLreader As SQLiteDataReader
        Public SQLcommand As SQLiteCommand
        Public transaccion As SQLiteTransaction
    End Structure
    ''' <summary>
    ''' Returns True in read mode when the query has rows, and in write mode when the transaction
    ''' began. A failed open returns False, with the error logged. A non-empty consulta replaces the
    ''' built SELECT, but it is only executed in read mode. canales is ignored when fecha1 is empty.
    ''' </summary>
    Public Function abrir_historicos(ByRef base_datos As BaseDatos, ByRef escritura As LecturaEscritura, Optional ByRef nombre_estacion As String = "", _
Optional ByRef ordenacion As MetodoOrdenacionBD = MetodoOrdenacionBD.PrimeroMasReciente, Optional ByRef fecha1 As String = "", Optional ByRef hora1 As String = "00:00:00", _
Optional ByRef fecha2 As String = "", Optional ByRef hora2 As String = "00:00:00", Optional ByRef canales() As Integer = Nothing, Optional ByRef consulta As String = "") As Boolean

        Dim BD_Path As String
        Dim consulta_bd As String = ""
        Dim Sentencia As String
        Dim fecha1_datetime, fecha2_datetime As String
        Dim canal As Integer
        Dim ex As Exception
        Dim resultado_query As Boolean

        If escritura = LecturaEscritura.Lectura Then
            'Leemos
            addToLog("Abriendo la base de datos de históricos en modo lectura. Parámetros: estación " & nombre_estacion & ", fecha1: " & fecha1.ToString & ", " & _
                     "hora1: " & hora1.ToString & ", fecha2: " & fecha2.ToString & ", hora2: " & hora2.ToString)
        Else
            'Escribimos
            addToLog("Abriendo la base de datos de históricos en modo escritura. Parámetros: estación " & nombre_estacion & ", fecha1: " & fecha1.ToString & ", " & _
                     "hora1: " & hora1.ToString & ", fecha2: " & fecha2.ToString & ", hora2: " & hora2.ToString)
        End If


        ' Folder from the saved setting, defaulting to the user's application data folder followed
        ' by ApplicationDataPath.
        BD_Path = GetSetting(MANUFACTURER, PNAME, "BD_Path", System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath)

        'Comprobamos si la BD de historicos existe. Si no existe la creamos:
        If StrComp(Dir$(BD_Path & "\historicos.db3"), "historicos.db3", CompareMethod.Text) <> 0 Then
            crear_bd_historicos()
        End If

        'Se determina el criterio de ordenacion
        If ordenacion = MetodoOrdenacionBD.PrimeroMasReciente Then
            Sentencia = "ASC"
        Else
            Sentencia = "DESC"
        End If

        'Se comprueba si se quiere ejecutar una consulta personalizada
        If consulta <> "" Then
            consulta_bd = consulta
        Else
            'Si abrimos la BD para leer...
            If escritura = LecturaEscritura.Lectura Then
                'Se determina el rango de fechas para realizar la consulta
                If fecha1 <> "" Then
                    ' Characters 7-10 of fecha1 are taken as the year, 4-5 as the month and 1-2 as
                    ' the day. A value written dd/MM/yyyy with hora1 hh:mm:ss thus becomes
                    ' yyyy-MM-dd hh:mm:ss, the stored text form that BETWEEN compares. fecha2 is
                    ' read the same way and is used only when fecha1 is set.
                    fecha1_datetime = Mid$(fecha1, 7, 4) & "-" & Mid$(fecha1, 4, 2) & "-" & Mid$(fecha1, 1, 2) & " " & hora1
                    fecha2_datetime = Mid$(fecha2, 7, 4) & "-" & Mid$(fecha2, 4, 2) & "-" & Mid$(fecha2, 1, 2) & " " & hora2
                    ' Each fragment is left open for the next piece: with a station it ends in
                    ' AND, and without one in a bare where.
                    If nombre_estacion <> "" Then
                        consulta_bd = "SELECT Estacion, Fecha, Motivo, Canal, Dato FROM Historicos where Estacion = @estacion AND"
                    Else
                        consulta_bd = "SELECT Estacion, Fecha, Motivo, Canal, Dato FROM Historicos where"
                    End If
                    'Se determinan los canales que se quieren consultar
                    If Not (canales Is Nothing) Then
                        ' Channel numbers go into the SQL text as digits, each followed by a
                        ' comma; Left$ then drops the last comma. canales {1, 3} gives " Canal IN
                        ' (1,3) AND".
                        consulta_bd = consulta_bd & " Canal IN ("
                        For Each canal In canales
                            consulta_bd = consulta_bd & CStr(canal) & ","
                        Next
                        consulta_bd = Left$(consulta_bd, consulta_bd.Length - 1)
                        consulta_bd = consulta_bd & ") AND"
                    End If
                    ' BETWEEN includes both bounds, so rows stamped exactly at fecha2 with hora2
                    ' are returned.
                    consulta_bd = consulta_bd & " Fecha BETWEEN @fecha1 AND @fecha2 ORDER BY Fecha " & Sentencia
                Else
                    If nombre_estacion <> "" Then
                        consulta_bd = "SELECT Estacion, Fecha, Motivo, Canal, Dato FROM Historicos where Estacion = @estacion"
                    Else
                        consulta_bd = "SELECT Estacion, Fecha, Motivo, Canal, Dato FROM Historicos"
                    End If
                    consulta_bd = consulta_bd & " ORDER BY Fecha " & Sentencia
                End If
            End If

        End If

        Try
            base_datos.SQLconnect = New SQLiteConnection

            base_datos.SQLconnect.ConnectionString = FuenteDatos(BD_Path, "historicos.db3")
            base_datos.SQLconnect.Open()
            base_datos.SQLcommand = base_datos.SQLconnect.CreateCommand
            ' Each command may run up to 300 seconds before timing out.
            base_datos.SQLcommand.CommandTimeout = 300

            If escritura = LecturaEscritura.Lectura Then
                base_datos.SQLcommand.CommandText = consulta_bd
                ' All three parameters are bound whatever the query text is; both fecha values
                ' stay Nothing when fecha1 is empty.
                base_datos.SQLcommand.Parameters.AddWithValue("@estacion", nombre_estacion)
                base_datos.SQLcommand.Parameters.AddWithValue("@fecha1", fecha1_datetime)
                base_datos.SQLcommand.Parameters.AddWithValue("@fecha2", fecha2_datetime)
                '*********************************
                rwl_Historicos.AcquireReaderLock(300)
                Try
                    base_datos.SQLreader = base_datos.SQLcommand.ExecuteReader
                    ' This first Read already moves onto the first row. Callers take that row's
                    ' fields before their first fila_siguiente_historicos call.
                    resultado_query = base_datos.SQLreader.Read
                Finally
                    If rwl_Historicos.IsReaderLockHeld Then
                        rwl_Historicos.ReleaseReaderLock()
                    End If
                End Try
                '*********************************
            End If

        Catch ex
            addToLog(ex.ToString)
        End Try

        'Iniciamos una transacción segun el modo
        If escritura = LecturaEscritura.Escritura Then
            ' In write mode no reader is opened here. All later inserts on this connection run
            ' inside this transaction until cerrar_base_datos_historicos commits it. A database
            ' that could not be opened gives False, with the error logged.
            Try
                base_datos.transaccion = base_datos.SQLconnect.BeginTransaction
                resultado_query = True
            Catch ex
                addToLog(ex.ToString)
            End Try
        Else
            ' A failed open, query or lock wait leaves no reader: no rows.
            resultado_query = base_datos.SQLreader IsNot Nothing AndAlso base_datos.SQLreader.HasRows
        End If

        Return resultado_query
    End Function

    ''' <summary>
    ''' Follows the same open pattern as abrir_historicos but for sms.db3, with a Leido filter taken
    ''' from Modo. It takes no channels or custom query, and it executes its query in both modes.
    ''' </summary>
    Public Function abrir_sms(ByRef base_datos As BaseDatos, ByRef escritura As LecturaEscritura, Optional ByRef nombre_estacion As String = "", _
    Optional ByRef ordenacion As MetodoOrdenacionBD = MetodoOrdenacionBD.PrimeroMasReciente, Optional ByRef Modo As ModoLecturaSMS = ModoLecturaSMS.Todos, _
    Optional ByRef fecha1 As String = "", Optional ByRef hora1 As String = "", _
    Optional ByRef fecha2 As String = "", Optional ByRef hora2 As String = "") As Boolean

        Dim BD_Path As String
        Dim consulta_bd As String = ""
        Dim Sentencia As String
        Dim loLeido As String
        Dim fecha1_datetime, fecha2_datetime As String
        Dim ex As Exception
        Dim resultado_query As Boolean

        If escritura = LecturaEscritura.Lectura Then
            'Leemos
            If nombre_estacion = "" Then
                ' The mode is only logged when no station is given; with a station, the dates are
                ' logged instead.
                Select Case Modo
                    Case ModoLecturaSMS.Todos
                        addToLog("Abriendo la base de datos de sms en modo lectura TODOS.")
                    Case ModoLecturaSMS.Leidos
                        addToLog("Abriendo la base de datos de sms en modo lectura LEIDOS.")
                    Case ModoLecturaSMS.NoLeidos
                        addToLog("Abriendo la base de datos de sms en modo lectura NO LEIDOS.")
                End Select
            Else
                addToLog("Abriendo la base de datos de sms en modo lectura. Parámetros: estación " & nombre_estacion & ", fecha1: " & fecha1.ToString & ", " & _
                         "hora1: " & hora1.ToString & ", fecha2: " & fecha2.ToString & ", hora2: " & hora2.ToString)
            End If
        Else
            'Escribimos
            addToLog("Abriendo la base de datos de sms en modo escritura. Parámetros: estación " & nombre_estacion & ", fecha1: " & fecha1.ToString & ", " & _
                     "hora1: " & hora1.ToString & ", fecha2: " & fecha2.ToString & ", hora2: " & hora2.ToString)
        End If

        BD_Path = GetSetting(MANUFACTURER, PNAME, "BD_Path", System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & ApplicationDataPath)

        'Comprobamos si la BD de sms existe. Si no existe la creamos:
        If StrComp(Dir$(BD_Path & "\sms.db3"), "sms.db3", CompareMethod.Text) <> 0 Then
            crear_bd_sms()
        End If

        'Se determina el criterio de ordenacion
        If ordenacion = MetodoOrdenacionBD.PrimeroMasReciente Then
            Sentencia = "ASC"
        Else
            Sentencia = "DESC"
        End If

        'Se determinan los sms a leer
        Select Case Modo
            Case ModoLecturaSMS.Leidos
                loLeido = "Leido = 1"
            Case ModoLecturaSMS.NoLeidos
                loLeido = "Leido = 0"
            Case Else
                loLeido = ""
        End Select

        'Si abrimos la BD para escribir hay que hacer sola una transaccion
        If escritura = LecturaEscritura.Escritura Then
            ' Write mode selects every row. The return value, though, depends only on whether the
            ' transaction began.
            consulta_bd = "SELECT * FROM SMS ORDER BY Fecha " & Sentencia
        ElseIf fecha1 <> "" Then
            ' Same dd/MM/yyyy to yyyy-MM-dd conversion as in abrir_historicos. Empty hora values
            ' leave the time off, so fecha2 then stops at the start of that day.
            fecha1_datetime = Mid$(fecha1, 7, 4) & "-" & Mid$(fecha1, 4, 2) & "-" & Mid$(fecha1, 1, 2) & " " & hora1
            fecha2_datetime = Mid$(fecha2, 7, 4) & "-" & Mid$(fecha2, 4, 2) & "-" & Mid$(fecha2, 1, 2) & " " & hora2
            If nombre_estacion <> "" Then
                If Modo = ModoLecturaSMS.Todos Then
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS where Estacion = @estacion AND "
                Else
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS where Estacion = @estacion AND " & loLeido & " AND "
                End If
            Else
                If Modo = ModoLecturaSMS.Todos Then
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS where "
                Else
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS where " & loLeido & " AND "
                End If
            End If
            consulta_bd = consulta_bd & " Fecha BETWEEN @fecha1 AND @fecha2 ORDER BY " & "Fecha " & Sentencia
        Else
            If nombre_estacion <> "" Then
                If Modo = ModoLecturaSMS.Todos Then
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS where Estacion = @estacion ORDER BY " & "Fecha " & Sentencia
                Else
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS where Estacion = @estacion AND " & loLeido & " ORDER BY " & "Fecha " & Sentencia
                End If
            Else
                If Modo = ModoLecturaSMS.Todos Then
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS ORDER BY " & "Fecha " & Sentencia
                Else
                    ' Only this branch, with no dates and no station but a Leido filter, caps the
                    ' result at 100 rows.
                    consulta_bd = "SELECT Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato FROM SMS where " & loLeido & " ORDER BY " & "Fecha " & Sentencia & " LIMIT 100"
                End If
            End If
        End If

        Try
            base_datos.SQLconnect = New SQLiteConnection

            base_datos.SQLconnect.ConnectionString = FuenteDatos(BD_Path, "sms.db3")
            base_datos.SQLconnect.Open()
            base_datos.SQLcommand = base_datos.SQLconnect.CreateCommand
            base_datos.SQLcommand.CommandTimeout = 300
            base_datos.SQLcommand.CommandText = consulta_bd
            base_datos.SQLcommand.Parameters.AddWithValue("@estacion", nombre_estacion)
            base_datos.SQLcommand.Parameters.AddWithValue("@fecha1", fecha1_datetime)
            base_datos.SQLcommand.Parameters.AddWithValue("@fecha2", fecha2_datetime)
            '*********************************
            rwl_SMS.AcquireReaderLock(300)
            Try
                base_datos.SQLreader = base_datos.SQLcommand.ExecuteReader
                ' Leaves the reader on the first row, as in abrir_historicos.
                base_datos.SQLreader.Read()
            Finally
                If rwl_SMS.IsReaderLockHeld Then
                    rwl_SMS.ReleaseReaderLock()
                End If
            End Try
            '*********************************
        Catch ex
            addToLog(ex.ToString)
        End Try

        ' Without a connection, BeginTransaction throws; the error is logged and the function
        ' returns False.
        If escritura = LecturaEscritura.Escritura Then
            Try
                base_datos.transaccion = base_datos.SQLconnect.BeginTransaction
                resultado_query = True
            Catch ex
                addToLog(ex.ToString)
            End Try
        Else
            resultado_query = base_datos.SQLreader IsNot Nothing AndAlso base_datos.SQLreader.HasRows
        End If

        Return resultado_query
    End Function

    Public Sub cerrar_base_datos_historicos(ByRef base_datos As BaseDatos)
        ' Only write-mode handles own a transaction. A read-mode handle's reader and connection are
        ' closed, so an unfinished read no longer keeps the file locked against a later commit.
        If Not (base_datos.transaccion Is Nothing) Then
            Try
                ' Waits up to 30 s for the writer side, so the commit cannot overlap a row step on
                ' this file. A timeout throws, is logged, and leaves the transaction uncommitted
                ' and the connection open.
                rwl_Historicos.AcquireWriterLock(30000)
                Try
                    base_datos.transaccion.Commit()
                Finally
                    If rwl_Historicos.IsWriterLockHeld Then
                        rwl_Historicos.ReleaseWriterLock()
                    End If
                End Try
                ' The command and connection are released only after a successful commit.
                base_datos.SQLcommand.Dispose()
                base_datos.SQLconnect.Close()
            Catch ex As Exception
                addToLog(ex.ToString)
            End Try
        ElseIf base_datos.SQLreader IsNot Nothing Then
            base_datos.SQLreader.Close()
            base_datos.SQLconnect.Close()
        End If
        addToLog("Base de datos de historicos cerrada")
    End Sub

    Public Sub cerrar_base_datos_sms(ByRef base_datos As BaseDatos)
        ' Mirrors cerrar_base_datos_historicos under rwl_SMS. A write handle is committed under
        ' the writer lock; a read handle's reader and connection are closed. A handle with neither
        ' only logs.
        If Not (base_datos.transaccion Is Nothing) Then
            Try
                rwl_SMS.AcquireWriterLock(30000)
                Try
                    base_datos.transaccion.Commit()
                Finally
                    If rwl_SMS.IsWriterLockHeld Then
                        rwl_SMS.ReleaseWriterLock()
                    End If
                End Try
                base_datos.SQLcommand.Dispose()
                base_datos.SQLconnect.Close()
            Catch ex As Exception
                addToLog(ex.ToString)
            End Try
        ElseIf base_datos.SQLreader IsNot Nothing Then
            base_datos.SQLreader.Close()
            base_datos.SQLconnect.Close()
        End If
        addToLog("Base de datos de sms cerrada")
    End Sub

    Public Function fila_siguiente_historicos(ByRef base_datos As BaseDatos) As Boolean
        ' The acquire sits outside the Try, so a wait longer than 300 ms throws to the caller and
        ' leaves the reader where it was. Read returns False once past the last row.
        rwl_Historicos.AcquireReaderLock(300)
        Try
            Return base_datos.SQLreader.Read
        Finally
            If rwl_Historicos.IsReaderLockHeld Then
                rwl_Historicos.ReleaseReaderLock()
            End If
        End Try
    End Function

    Public Function fila_siguiente_sms(ByRef base_datos As BaseDatos) As Boolean
        rwl_SMS.AcquireReaderLock(300)
        Try
            Return base_datos.SQLreader.Read
        Finally
            If rwl_SMS.IsReaderLockHeld Then
                rwl_SMS.ReleaseReaderLock()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Advances up to NTimes rows and stops at the first failed step. NTimes is ByRef and counts
    ''' down, so the caller sees how many steps were left. Example: NTimes 3 with two rows remaining
    ''' gives True, True, then False, so the function returns False with NTimes 1. NTimes 0 or less
    ''' returns True without moving.
    ''' </summary>
    Public Function Forward_historicos(ByRef base_datos As BaseDatos, ByRef NTimes As Short) As Boolean
        Dim Sol As Boolean = True
        Do While NTimes > 0
            Sol = fila_siguiente_historicos(base_datos)
            If Sol = False Then Exit Do
            NTimes = NTimes - 1
        Loop
        Return Sol
    End Function

    ''' <summary>
    ''' Reads the named column of the current row, so the reader must sit on a row after a True from
    ''' abrir_* or a row step. Fecha is stored as TEXT and comes back as a Date through CDate; other
    ''' columns are returned as the provider gives them.
    ''' </summary>
    Public Function obtener_dato_BD(ByRef base_datos As BaseDatos, ByRef campo As String) As Object
        Dim valor As Object

        valor = base_datos.SQLreader.Item(campo)
        If campo = "Fecha" Then
            valor = CDate(valor)
        End If
        Return valor

    End Function

    ''' <summary>
    ''' Opening a missing SQLite file creates it, and the table is then added. N_ORDEN numbers rows
    ''' in insertion order. The CREATE TABLE throws if the table already exists, and nothing here
    ''' catches that.
    ''' </summary>
    Public Sub crear_bd_historicos()
        Dim BD As SQLiteConnection
        Dim Command As SQLiteCommand

        BD = New SQLiteConnection
        BD.ConnectionString = FuenteDatos(BDPath, "historicos.db3")
        BD.Open()
        Command = BD.CreateCommand
        Command.CommandText = "CREATE TABLE Historicos(N_ORDEN INTEGER PRIMARY KEY AUTOINCREMENT, Estacion TEXT, Fecha TEXT, Motivo INTEGER, Canal INTEGER, Dato REAL);"
        Command.ExecuteNonQuery()
        Command.Dispose()
        BD.Close()
    End Sub

    Public Sub crear_bd_sms()
        Dim BD As SQLiteConnection
        Dim Command As SQLiteCommand

        BD = New SQLiteConnection
        BD.ConnectionString = FuenteDatos(BDPath, "sms.db3")
        BD.Open()
        Command = BD.CreateCommand
        Command.CommandTimeout = 300
        Command.CommandText = "CREATE TABLE SMS(N_ORDEN INTEGER PRIMARY KEY AUTOINCREMENT, Leido INTEGER, Estacion TEXT, Numero TEXT, Fecha TEXT, Motivo INTEGER, Canal INTEGER, Dato TEXT);"
        Command.ExecuteNonQuery()
        Command.Dispose()
        BD.Close()
    End Sub

    ''' <summary>
    ''' Adds one row on the handle's connection, which must come from abrir_historicos in write
    ''' mode, so the row joins the open transaction. The date is written to the second as yyyy-MM-dd
    ''' HH:mm:ss. Dato uses the round-trip format in the invariant culture, so 1.5 is written "1.5"
    ''' even where the local culture writes a comma. Waiting over 300 ms for the writer lock throws;
    ''' the error is logged and the row is not added.
    ''' </summary>
    Public Sub add_historico_bd(ByRef base_datos As BaseDatos, ByRef Estacion As String, ByRef fecha As Date, ByRef Motivo As Short, ByRef Canal As Short, ByRef Dato As Double)
        Dim Fecha_YMD_HMS As String = fecha.ToString("yyyy-MM-dd HH:mm:ss")
        Dim Command As SQLiteCommand
        Dim ms As Integer = fecha.Millisecond

        Try
            rwl_Historicos.AcquireWriterLock(300)
            Try
                Command = base_datos.SQLconnect.CreateCommand
                Command.CommandTimeout = 300
                Command.CommandText = "INSERT INTO Historicos (Estacion , Fecha, Motivo, Canal, Dato) VALUES (@estacion,'" & _
                    Fecha_YMD_HMS & "'," & CStr(Motivo) & "," & CStr(Canal) & "," & Dato.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & ")"
                Command.Parameters.AddWithValue("@estacion", Estacion)

                Command.ExecuteNonQuery()
                base_datos.SQLcommand.Dispose()
            Finally
                If rwl_Historicos.IsWriterLockHeld Then
                    rwl_Historicos.ReleaseWriterLock()
                End If
            End Try

        Catch ex As Exception
            addToLog(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' SMS counterpart of add_historico_bd, needing a write-mode handle from abrir_sms. Leido,
    ''' Motivo and Canal go into the SQL text as digits, and the three text fields as parameters. A
    ''' writer-lock timeout is logged and the row is skipped.
    ''' </summary>
    Public Sub add_sms_bd(ByRef base_datos As BaseDatos, ByRef Leido As Integer, ByRef Estacion As String, ByRef Numero As String, ByRef fecha As Date, ByRef Motivo As Short, ByRef Canal As Short, ByRef Dato As String)
        Dim Fecha_YMD_HMS As String = fecha.ToString("yyyy-MM-dd HH:mm:ss")
        Dim Command As SQLiteCommand

        Try
            rwl_SMS.AcquireWriterLock(300)
            Try
                Command = base_datos.SQLconnect.CreateCommand
                Command.CommandTimeout = 300
                Command.CommandText = "INSERT INTO SMS (Leido, Estacion, Numero, Fecha, Motivo, Canal, Dato) VALUES (" & CStr(Leido) & ",@estacion," & _
                                        "@numero,'" & Fecha_YMD_HMS & "'," & CStr(Motivo) & "," & CStr(Canal) & ",@dato)"
                Command.Parameters.AddWithValue("@estacion", Estacion)
                Command.Parameters.AddWithValue("@numero", Numero)
                Command.Parameters.AddWithValue("@dato", Dato)
                Command.ExecuteNonQuery()
                base_datos.SQLcommand.Dispose()
            Finally
                If rwl_SMS.IsWriterLockHeld Then
                    rwl_SMS.ReleaseWriterLock()
                End If
            End Try

        Catch ex As Exception
            addToLog(ex.ToString)
        End Try

    End Sub

    Public Function modify_sms_bd(ByRef base_datos As BaseDatos, ByRef SMSText As String, ByRef campo As String, ByVal valor As Object) As Boolean
        Dim CampoTemp As String
        Dim Value As String
        Dim BFechaConHora As Boolean

        Select Case campo
            Case "Fecha"
                Value = CDate(valor).ToString("yyyy-MM-dd HH:mm:ss")
                CampoTemp = "Fecha"
            Case "Leido", "Motivo", "Canal"
                CampoTemp = campo
                Value = valor
            Case "Estacion", "Numero", "Dato"
                CampoTemp = campo
                Value = CStr(valor)
            Case Else
                Return False
        End Select
        Try
            Dim Command As SQLiteCommand
            Command = base_datos.SQLconnect.CreateCommand
            Command.CommandTimeout = 300
            Command.CommandText = "update SMS set " & CampoTemp & " = @valor where Dato = @texto and " & CampoTemp & " <> @valor"
            Command.Parameters.AddWithValue("@valor", Value)
            Command.Parameters.AddWithValue("@texto", SMSText)
            Command.ExecuteNonQuery()
            Command.Dispose()
        Catch ex As Exception
            addToLog(ex.ToString)
        End Try
        Return True
    End Function


    ''' <summary>
    ''' The cutoff is today at 00:00:00 minus meses months, as text. With meses 6, every row stamped
    ''' before that moment six months ago is deleted; with meses 0, everything before today goes.
    ''' The text comparison works because Fecha is stored as yyyy-MM-dd HH:mm:ss. The DELETE uses
    ''' its own connection, with no transaction or lock.
    ''' </summary>
    Public Sub BorrarRegistrosBDCaducados(ByVal historicos_o_sms As ModoBorradoRegistrosCaducados, ByVal meses As Short)
        Dim base_datos As New BaseDatos
        Dim fecha_actual_menos_meses As String = DateAdd(DateInterval.Month, -1 * meses, Today()).ToString("yyyy-MM-dd HH:mm:ss")

        Try
            'Abrimos la BD
            base_datos.SQLconnect = New SQLiteConnection
            If historicos_o_sms = ModoBorradoRegistrosCaducados.Historicos Then
                base_datos.SQLconnect.ConnectionString = FuenteDatos(BDPath, "historicos.db3")
            Else
                base_datos.SQLconnect.ConnectionString = FuenteDatos(BDPath, "sms.db3")
            End If

            base_datos.SQLconnect.Open()
            base_datos.SQLcommand = base_datos.SQLconnect.CreateCommand
            base_datos.SQLcommand.CommandTimeout = 300
            If historicos_o_sms = ModoBorradoRegistrosCaducados.Historicos Then
                base_datos.SQLcommand.CommandText = "DELETE FROM Historicos " & _
                                    "WHERE (Fecha < '" & fecha_actual_menos_meses & "')"
            Else
                base_datos.SQLcommand.CommandText = "DELETE FROM SMS " & _
                   "WHERE (Fecha < '" & fecha_actual_menos_meses & "')"
            End If
            base_datos.SQLcommand.ExecuteNonQuery()
        Catch ex As Exception
            addToLog(ex.ToString)
        End Try

        ' This handle has neither a transaction nor a reader, so for either file the call only
        ' logs its closing line.
        cerrar_base_datos_historicos(base_datos)
    End Sub

    ''' <summary>
    ''' Copies every row of historicos.mdb into historicos.db3 inside a single write transaction,
    ''' which cerrar_base_datos_historicos commits. The day comes from the Fecha column and the time
    ''' of day from Hora.
    ''' </summary>
    Public Sub importar_BD_MDB_historicos()
        Dim MyCommand As OleDbCommand
        Dim MyConnection As OleDbConnection
        Dim MyDataReader As OleDbDataReader
        Dim BD As BaseDatos

        Dim Estacion As String
        Dim Fecha_Dato As Date
        Dim Fecha_str As String
        Dim Hora_str As String
        Dim Motivo As Short
        Dim Canal As Short
        Dim Dato As Double

        Try
            MyConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & BDPath & "\historicos.mdb")
            MyConnection.Open()
            MyCommand = New OleDbCommand("SELECT * FROM Historicos", MyConnection)
            MyDataReader = MyCommand.ExecuteReader()

            Call abrir_historicos(BD, LecturaEscritura.Escritura)
            While MyDataReader.Read
                Estacion = CStr(MyDataReader("Estacion"))
                Fecha_Dato = CDate(MyDataReader("Fecha"))
                Fecha_str = Fecha_Dato.ToString("yyyy-MM-dd")
                Hora_str = " "
                ' The yyyy-MM-dd day, a space and the HH:mm:ss time form a string, converted back
                ' to a Date implicitly for add_historico_bd.
                Fecha_Dato = Fecha_str & Hora_str & (CDate(MyDataReader("Hora"))).ToString("HH:mm:ss")
                Motivo = CShort(MyDataReader("Motivo"))
                Canal = CShort(MyDataReader("Canal"))
                Dato = CDbl(MyDataReader("Dato"))
                Call add_historico_bd(BD, Estacion, Fecha_Dato, Motivo, Canal, Dato)
            End While
            Call cerrar_base_datos_historicos(BD)

            MyDataReader.Close()
            MyConnection.Close()
        Catch ex As Exception
            addToLog(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Copies every row of sms.mdb into sms.db3 inside a single write transaction, which
    ''' cerrar_base_datos_sms commits. Fecha and Hora are combined as in the historicos import.
    ''' </summary>
    Public Sub importar_BD_MDB_SMS()
        Dim MyCommand As OleDbCommand
        Dim MyConnection As OleDbConnection
        Dim MyDataReader As OleDbDataReader
        Dim BD As BaseDatos

        Dim Estacion As String
        Dim Numero As String
        Dim Leido As Integer
        Dim Fecha_Dato As Date
        Dim Fecha_str As String
        Dim Hora_str As String
        Dim Hora_Dato As Date
        Dim Motivo As Short
        Dim Canal As Short
        Dim Dato As String

        Try
            MyConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & BDPath & "\sms.mdb")
            MyConnection.Open()
            MyCommand = New OleDbCommand("SELECT * FROM SMS", MyConnection)
            MyDataReader = MyCommand.ExecuteReader()

            Call abrir_sms(BD, LecturaEscritura.Escritura)
            While MyDataReader.Read
                ' The Jet Yes/No value becomes 1 or 0, the form the SQLite Leido INTEGER column
                ' and the Leido filters expect.
                If MyDataReader("Leido") = True Then
                    Leido = 1
                Else
                    Leido = 0
                End If
                Estacion = CStr(MyDataReader("Estacion"))
                Numero = CStr(MyDataReader("Numero"))
                Fecha_Dato = CDate(MyDataReader("Fecha"))
                Fecha_str = Fecha_Dato.ToString("yyyy-MM-dd")
                Hora_str = " "
                Hora_Dato = CDate(MyDataReader("Hora"))
                ' Joins day and time as yyyy-MM-dd HH:mm:ss and converts the string back to a Date
                ' implicitly.
                Fecha_Dato = Fecha_str & Hora_str & Hora_Dato.ToString("HH:mm:ss")
                Motivo = CShort(MyDataReader("Motivo"))
                Canal = CShort(MyDataReader("Canal"))
                Dato = CStr(MyDataReader("Dato"))
                Call add_sms_bd(BD, Leido, Estacion, Numero, Fecha_Dato, Motivo, Canal, Dato)
            End While
            Call cerrar_base_datos_sms(BD)

            MyDataReader.Close()
            MyConnection.Close()
        Catch ex As Exception
            addToLog(ex.ToString)
        End Try
    End Sub

End Module
