Namespace Classes
''' <summary>
''' Plain holder for the calculated values of one model. The IDs default to -1 until a model is
''' assigned; text defaults to empty and every numeric value to 0, so an unfilled result reads as
''' zero output.
''' </summary>
<System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
Public Class Risultato
    ''' <summary>
    ''' Holds one model's results in separate fields behind pass-through properties. No property
    ''' computes, checks or converts a value, so callers read back exactly what the calculation
    ''' wrote. Nothing links one field to another.
    ''' </summary>
    Private mIDModello As Integer = -1
    Private mGruppoDatiTecnici As Integer = -1
    Private mDescrizioneModello As String = ""
    Private mLarghModello As Double = 0
    Private mNLin As Double = 0
    Private mDLin As Double = 0
    Private mResa As Double = 0
    Private mResaLin As Double = 0
    Private mResaColl As Double = 0
    Private mGLin As Double = 0
    Private mGTubo As Double = 0
    Private mDP As Double = 0
    Private mDPLin As Double = 0
    Private mContH2OTerm As Double = 0
    Private mContH2OTermLin As Double = 0
    Private mContH2OColl As Double = 0

    ''' <summary>
    ''' Does nothing itself. The field initialisers above have already set the defaults when it
    ''' runs, so New Risultato() gives an unassigned result.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Property IDModello() As Integer
        Get
            Return mIDModello
        End Get

        Set(value As Integer)
            ' Any integer is accepted, including -1 again, which puts the result back in its
            ' unassigned state.
            mIDModello = value
        End Set
    End Property

    Public Property GruppoDatiTecnici() As Integer
        Get
            Return mGruppoDatiTecnici
        End Get

        Set(value As Integer)
            mGruppoDatiTecnici = value
        End Set
    End Property

    Public Property DescrizioneModello() As String
        Get
            Return mDescrizioneModello
        End Get

        Set(value As String)
            ' Assigning Nothing is not turned back into an empty string, so the getter can then
            ' return Nothing instead of the default "".
            mDescrizioneModello = value
        End Set
    End Property

    Public Property LarghModello() As Double
        Get
            Return mLarghModello
        End Get

        Set(value As Double)
            mLarghModello = value
        End Set
    End Property

    Public Property NLin() As Double
        Get
            Return mNLin
        End Get

        Set(value As Double)
            mNLin = value
        End Set
    End Property

    Public Property DLin() As Double
        Get
            Return mDLin
        End Get

        Set(value As Double)
            mDLin = value
        End Set
    End Property

    Public Property Resa() As Double
        Get
            Return mResa
        End Get

        Set(value As Double)
            ' Resa is stored on its own and is not derived from ResaLin or ResaColl. Keeping the
            ' three consistent is up to the caller.
            mResa = value
        End Set
    End Property

    Public Property ResaLin() As Double
        Get
            ' Visual Basic names are case-insensitive, so mResalin is the same field as mResaLin.
            Return mResalin
        End Get

        Set(value As Double)
            mResaLin = value
        End Set
    End Property

    Public Property ResaColl() As Double
        Get
            Return mResaColl
        End Get

        Set(value As Double)
            mResaColl = value
        End Set
    End Property

    Public Property GLin() As Double
        Get
            Return mGLin
        End Get

        Set(value As Double)
            ' GLin and GTubo are separate values; setting one leaves the other unchanged.
            mGLin = value
        End Set
    End Property

    Public Property GTubo() As Double
        Get
            Return mGTubo
        End Get

        Set(value As Double)
            mGTubo = value
        End Set
    End Property

    Public Property DP() As Double
        Get
            Return mDP
        End Get

        Set(value As Double)
            ' DP is likewise independent of DPLin; neither setter updates the other.
            mDP = value
        End Set
    End Property

    Public Property DPLin() As Double
        Get
            Return mDPLin
        End Get

        Set(value As Double)
            mDPLin = value
        End Set
    End Property

    Public Property ContH2OTerm() As Double
        Get
            Return mContH2OTerm
        End Get

        Set(value As Double)
            ' The three water content values are kept apart and never summed here, so any total
            ' must be computed by the caller.
            mContH2OTerm = value
        End Set
    End Property

    Public Property ContH2OTermLin() As Double
        Get
            Return mContH2OTermLin
        End Get

        Set(value As Double)
            mContH2OTermLin = value
        End Set
    End Property

    Public Property ContH2OColl() As Double
        Get
            Return mContH2OColl
        End Get

        Set(value As Double)
            mContH2OColl = value
        End Set
    End Property


End Class
End Namespace
