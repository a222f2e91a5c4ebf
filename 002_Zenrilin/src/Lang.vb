Option Strict Off
Option Explicit On

''' <summary>
''' Language of the program's texts. The code writes every text in Spanish; Lang.txt beside the
''' program holds each text with its translation (first line: the language names, then one line
''' per text, separated by tabs). The state is shared, so every thread's default instance gives
''' the same answer.
''' </summary>
Friend Class Lang
    Inherits System.Windows.Forms.Form

    Private Shared Nombres() As String
    Private Shared Textos As Dictionary(Of String, String())
    Private Shared Seleccion As Short = 1
    Private Shared ReadOnly Cerrojo As New Object

    Private ComboIdioma As New ComboBox
    Private BotonAceptar As New Button

    ''' <summary>
    ''' The chosen language, counted from 1 (1 is Spanish, the language of the code).
    ''' </summary>
    Public Property LangSel() As Short
        Get
            Return Seleccion
        End Get
        Set(ByVal Value As Short)
            Seleccion = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads Lang.txt once. A missing file leaves Spanish as the only language.
    ''' </summary>
    Public Sub Init()
        SyncLock Cerrojo
            If Textos IsNot Nothing Then Exit Sub
            Dim Tabla As New Dictionary(Of String, String())
            Nombres = New String() {"Español"}
            Dim Fichero As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Lang).Assembly.Location), "Lang.txt")
            If IO.File.Exists(Fichero) Then
                Dim Lineas() As String = IO.File.ReadAllLines(Fichero, System.Text.Encoding.UTF8)
                Nombres = Lineas(0).Split(vbTab)
                For Each Linea As String In Lineas.Skip(1)
                    Dim Campos() As String = Linea.Replace("\n", vbNewLine).Split(vbTab)
                    If Campos.Length > 1 And Not Linea.StartsWith("#") Then Tabla(Campos(0)) = Campos
                Next
            End If
            Textos = Tabla
        End SyncLock
    End Sub

    ''' <summary>
    ''' Name of language i, counted from 0; "" for an empty slot.
    ''' </summary>
    Public Function GetLangName(ByVal i As Integer) As String
        Init()
        If i >= 0 And i < Nombres.Length Then Return Nombres(i)
        Return ""
    End Function

    ''' <summary>
    ''' The Spanish text in the chosen language; a text with no translation comes back as it is.
    ''' </summary>
    Public Function Translate(ByVal Texto As String) As String
        Init()
        Dim Campos() As String = Nothing
        If Texto IsNot Nothing AndAlso Textos.TryGetValue(Texto, Campos) AndAlso Seleccion > 1 AndAlso Seleccion <= Campos.Length AndAlso Campos(Seleccion - 1) <> "" Then
            Return Campos(Seleccion - 1)
        End If
        Return Texto
    End Function

    ''' <summary>
    ''' Asks for the language at the first start and waits for the answer.
    ''' </summary>
    Public Sub AskUser()
        Init()
        Text = "Idioma / Language"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(260, 80)
        ComboIdioma.DropDownStyle = ComboBoxStyle.DropDownList
        ComboIdioma.SetBounds(12, 12, 236, 21)
        ComboIdioma.Items.Clear()
        ComboIdioma.Items.AddRange(Nombres)
        ComboIdioma.SelectedIndex = Math.Min(Math.Max(Seleccion - 1, 0), Nombres.Length - 1)
        BotonAceptar.Text = "OK"
        BotonAceptar.DialogResult = DialogResult.OK
        BotonAceptar.SetBounds(173, 45, 75, 23)
        Controls.AddRange(New Control() {ComboIdioma, BotonAceptar})
        AcceptButton = BotonAceptar
        ShowDialog()
        Seleccion = ComboIdioma.SelectedIndex + 1
    End Sub

End Class
