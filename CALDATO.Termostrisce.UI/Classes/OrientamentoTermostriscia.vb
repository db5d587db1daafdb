' Holds one record of seven values: an ID, a description, a zone length and width kept as text,
' and three integer codes. An instance is built empty, built from all seven values at once, or
' filled from a DataRow by retrieveData, which picks the description column by a language suffix.
Imports System.Reflection

Namespace Classes
    <Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class OrientamentoTermostriscia
        ''' <summary>
        ''' The integer fields start at -1 and the string fields at "", so an object made with the
        ''' empty constructor reports these until they are set.
        ''' </summary>
        Private mID As Integer = -1
        Public Property ID() As Integer
            Get
                Return mID
            End Get
            Set(ByVal Value As Integer)
                mID = Value
            End Set
        End Property

        Private mDescrizione As String = ""
        Public Property Descrizione() As String
            Get
                Return mDescrizione
            End Get
            Set(ByVal Value As String)
                mDescrizione = Value
            End Set
        End Property

        ''' <summary>
        ''' Zone length and width are stored as strings and copied as they are, with no parsing or
        ''' unit checks.
        ''' </summary>
        Private mLunghezzaZona As String = ""
        Public Property LunghezzaZona() As String
            Get
                Return mLunghezzaZona
            End Get
            Set(ByVal Value As String)
                mLunghezzaZona = Value
            End Set
        End Property

        Private mLarghezzaZona As String = ""
        Public Property LarghezzaZona() As String
            Get
                Return mLarghezzaZona
            End Get
            Set(ByVal Value As String)
                mLarghezzaZona = Value
            End Set
        End Property

        Private mOrientamento As Integer = -1
        Public Property Orientamento() As Integer
            Get
                Return mOrientamento
            End Get
            Set(ByVal Value As Integer)
                mOrientamento = Value
            End Set
        End Property

        Private mVerso As Integer = -1
        Public Property Verso() As Integer
            Get
                Return mVerso
            End Get
            Set(ByVal Value As Integer)
                mVerso = Value
            End Set
        End Property

        Private mValore As Integer = -1
        Public Property Valore() As Integer
            Get
                Return mValore
            End Get
            Set(ByVal Value As Integer)
                mValore = Value
            End Set
        End Property

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Arguments are assigned to the backing fields in parameter order, so orir goes to
        ''' Orientamento, vers to Verso and val to Valore.
        ''' </summary>
        Public Sub New(
          ByVal id As Integer, ByVal desc As String, ByVal lung As String, ByVal larg As String,
          ByVal orir As Integer, ByVal vers As Integer, ByVal val As Integer
        )
            mID = id
            mDescrizione = desc
            mLunghezzaZona = lung
            mLarghezzaZona = larg
            mOrientamento = orir
            mVerso = vers
            mValore = val
        End Sub

        ''' <summary>
        ''' Every named column must exist in the row, and CInt or CStr on a DBNull value throws an
        ''' InvalidCastException.
        ''' </summary>
        Public Sub retrieveData(ByRef trmData As DataRow, ByVal lingua As String)
            ID = CInt(trmData("ID"))
            ' The description column is chosen by suffix, so a lingua of "EN" reads the column
            ' "Descrizione_EN".
            Descrizione = CStr(trmData("Descrizione_" & lingua))
            LunghezzaZona = CStr(trmData("LunghezzaZona"))
            LarghezzaZona = CStr(trmData("LarghezzaZona"))
            Orientamento = CInt(trmData("Orientamento"))
            Verso = CInt(trmData("Verso"))
            Valore = CInt(trmData("Valore"))
        End Sub
    End Class
End Namespace
