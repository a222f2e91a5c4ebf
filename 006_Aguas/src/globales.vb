Module globales

    ''' <summary>
    ''' Values are set explicitly, so reordering members does not change the number each message
    ''' type carries.
    ''' </summary>
    Public Enum tipos_mensaje
        ENVIO_DATOS = 0
        CIERRE_CONEXION = 1
        ENVIO_NOMBRES = 2
        ENVIO_UNIDADES = 3
    End Enum

    ''' <summary>
    ''' Members are numbered implicitly from 0 in declaration order, so inserting or moving one
    ''' shifts every later id. Example: AI0=0, CNT0=4, FL0=12.
    ''' </summary>
    Public Enum ChanelId
        CHANEL_AI0        'Analogic Input (Analogica)
        CHANEL_AI1
        CHANEL_AI2
        CHANEL_AI3

        CHANEL_CNT0       'Counter (Contador)
        CHANEL_CNT1
        CHANEL_CNT2
        CHANEL_CNT3
        CHANEL_CNT4
        CHANEL_CNT5
        CHANEL_CNT6
        CHANEL_CNT7

        CHANEL_FL0       'Floating point (punto flotante)
        CHANEL_FL1
        CHANEL_FL2
        CHANEL_FL3
        CHANEL_FL4
        CHANEL_FL5
        CHANEL_FL6
        CHANEL_FL7


        ''' <summary>
        ''' NONE is 20 and sits inside the range, not after it, so a loop from 0 to CHANEL_LAST also
        ''' visits it.
        ''' </summary>
        CHANEL_NONE      'None (Ninguno)

        CHANEL_D0       'Digital  (entradas digitales, coils)
        CHANEL_D1
        CHANEL_D2
        CHANEL_D3
        CHANEL_D4
        CHANEL_D5
        CHANEL_D6
        CHANEL_D7
        CHANEL_MB0      'Marker bits (marker bytes) (Registros internos 8 bits, marker bytes)
        CHANEL_MB1
        CHANEL_MB2
        CHANEL_MB3
        CHANEL_MB4
        CHANEL_MB5
        CHANEL_MB6
        CHANEL_MB7
        CHANEL_MB8
        CHANEL_MB9
        CHANEL_MB10
        CHANEL_MB11
        CHANEL_MB12
        CHANEL_MB13
        CHANEL_MB14
        CHANEL_MB15
        CHANEL_MB16
        CHANEL_MB17
        CHANEL_MB18
        CHANEL_MB19
        CHANEL_MB20
        CHANEL_MB21
        CHANEL_MB22
        CHANEL_MB23
        CHANEL_MB24
        CHANEL_MB25
        CHANEL_MB26
        CHANEL_MB27
        CHANEL_MB28
        CHANEL_MB29
        CHANEL_MB30
        CHANEL_MB31

        CHANEL_F0       'Flags  Bits internos (Achtung - en el Ayudas no existe y no se muestra el listbox. Sólo es accesible por el protocolo de comunicaciones)
        CHANEL_F1
        CHANEL_F2
        CHANEL_F3
        CHANEL_F4
        CHANEL_F5
        CHANEL_F6
        CHANEL_F7
        CHANEL_F8
        CHANEL_F9
        CHANEL_F10
        CHANEL_F11
        CHANEL_F12
        CHANEL_F13
        CHANEL_F14
        CHANEL_F15

        CHANEL_O0       'Out Digital  (salidas digitales, coils)
        CHANEL_O1
        CHANEL_O2
        CHANEL_O3
        CHANEL_O4
        CHANEL_O5
        CHANEL_O6
        CHANEL_O7

        CHANEL_AUX0     'Auxiliares (variables auxiliares, matemáticas, aritméticas). Entran por Canales Físicos, pero en vez de ser leidas por el Sensor son actualizadas por el programa, al realizar una tarea
        CHANEL_AUX1
        CHANEL_AUX2
        CHANEL_AUX3
        CHANEL_AUX4
        CHANEL_AUX5
        CHANEL_AUX6
        CHANEL_AUX7

        CHANEL_MATH0     'Resultado de operaciones matemáticas. Pueden ser leidas por Communication (talk to PC)
        CHANEL_MATH1
        CHANEL_MATH2
        CHANEL_MATH3

        ''' <summary>
        ''' D8 is 97, not D0+8 (D0 is 21), so Dn cannot be computed from D0 for n of 8 or more.
        ''' </summary>
        CHANEL_D8        'Digital  (entradas digitales, coils)
        CHANEL_D9
        CHANEL_D10
        CHANEL_D11
        CHANEL_D12
        CHANEL_D13
        CHANEL_D14
        CHANEL_D15

        CHANEL_OW0      ' Resultado en Formato Farenheit, valor de Temp 
        CHANEL_OW1      ' Resultado en Formato Farenheit, valor de Temp 
        CHANEL_OW2      ' Resultado en Formato Farenheit, valor de Temp 
        CHANEL_OW3      ' Resultado en Formato Farenheit, valor de Temp 
        CHANEL_OW4      ' Resultado en Formato Farenheit, valor de Temp 
        CHANEL_OW5      ' Resultado en Formato Farenheit, valor de Temp 
        CHANEL_OW6      ' Resultado en Formato Farenheit, valor de Temp 
        CHANEL_OW7      ' Resultado en Formato Farenheit, valor de Temp 

        ''' <summary>
        ''' LAST aliases OW7 (112), giving 113 ids from 0 to 112. A member added after OW7 needs
        ''' LAST moved to it.
        ''' </summary>
        CHANEL_LAST = CHANEL_OW7    'valor de referencia, valor mayor en enum

    End Enum
End Module
