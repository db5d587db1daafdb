' Holds one set of duck strip technical data: an archive ID and a data group, a model, an
' execution type, a width in mm and the tube, coefficient and content values exposed as
' properties. The constructor puts every field at a "not loaded" default. LoadData overwrites the
' fields from one DataRow whose column names mostly match the property names. Clone copies another
' instance's values into this one. The fields are Protected and LoadData is Overridable, so a
' derived class can read the fields directly and extend the loading.
Imports CALDATO.Termostrisce.UI.Modules.SbConstants
Imports System.Reflection

Namespace Classes

''' <summary>
''' Classe che contiene i dati tecnici di un duck strip
''' </summary>
''' <remarks></remarks>
<Obfuscation(Exclude:=True, ApplyToMembers:=True)> Public Class DatiTecniciDuckStrip
    '--- dati tecnici 'standard' del DK
    Protected mIDDatiArch As Integer
    ''' <summary>
    ''' Starts at -1 like the archive ID; LoadData fills it from the column "GruppoDatiTecnici".
    ''' </summary>
    Protected mGruppoDatiTecnici As Integer
    Protected mModel As String
    ''' <summary>
    ''' LoadData casts the stored number to the enum without checking that it is a defined member,
    ''' so an unlisted value is kept as it is.
    ''' </summary>
    Protected mEsecuzione As eTipoEsecuzione
    Protected mLarghezza As Double '[mm]
    Protected mC1 As Double
    Protected mC2 As Double
    Protected mN1 As Double
    Protected mN2 As Double
    Protected mNtubi As Integer
    Protected mDiamtubi As Integer '[mm]
    Protected mPassoTubi As Double
    Protected mKdpCollB As Double
    Protected mKdpCollD As Double
    Protected mEspdp As Double
    Protected mContH2O As Double
    Protected mContH2O_Coll As Double

    Public Property IDDatiArch() As Integer
        Get
            Return mIDDatiArch
        End Get
        Set(ByVal value As Integer)
            mIDDatiArch = value
        End Set
    End Property
    Public Property GruppoDatiTecnici() As Integer
        Get
            Return mGruppoDatiTecnici
        End Get
        Set(ByVal value As Integer)
            mGruppoDatiTecnici = value
        End Set
    End Property
    Public Property Model() As String
        Get
            Return mModel
        End Get
        Set(ByVal value As String)
            mModel = value
        End Set
    End Property
    Public Property Esecuzione() As eTipoEsecuzione
        Get
            Return mEsecuzione
        End Get
        Set(ByVal value As eTipoEsecuzione)
            mEsecuzione = value
        End Set
    End Property
    Public Property Larghezza() As Double
        Get
            Return mLarghezza
        End Get
        Set(ByVal value As Double)
            mLarghezza = value
        End Set
    End Property
    Public Property C1() As Double
        Get
            Return mC1
        End Get
        Set(ByVal value As Double)
            mC1 = value
        End Set
    End Property
    Public Property C2() As Double
        Get
            Return mC2
        End Get
        Set(ByVal value As Double)
            mC2 = value
        End Set
    End Property
    Public Property N1() As Double
        Get
            Return mN1
        End Get
        Set(ByVal value As Double)
            mN1 = value
        End Set
    End Property
    Public Property N2() As Double
        Get
            Return mN2
        End Get
        Set(ByVal value As Double)
            mN2 = value
        End Set
    End Property
    Public Property Ntubi() As Integer
        Get
            Return mNtubi
        End Get
        Set(ByVal value As Integer)
            mNtubi = value
        End Set
    End Property
    Public Property DiamTubi() As Integer
        Get
            Return mDiamtubi
        End Get
        Set(ByVal value As Integer)
            mDiamtubi = value
        End Set
    End Property
    Public Property PassoTubi() As Double
        Get
            Return mPassoTubi
        End Get
        Set(ByVal value As Double)
            mPassoTubi = value
        End Set
    End Property
    Public Property KdpCollB() As Double
        Get
            Return mKdpCollB
        End Get
        Set(ByVal value As Double)
            mKdpCollB = value
        End Set
    End Property
    Public Property KdpCollD() As Double
        Get
            Return mKdpCollD
        End Get
        Set(ByVal value As Double)
            mKdpCollD = value
        End Set
    End Property
    Public Property Espdp() As Double
        Get
            Return mEspdp
        End Get
        Set(ByVal value As Double)
            mEspdp = value
        End Set
    End Property
    Public Property ContH2O() As Double
        Get
            Return mContH2O
        End Get
        Set(ByVal value As Double)
            mContH2O = value
        End Set
    End Property
    Public Property ContH2O_Coll() As Double
        Get
            Return mContH2O_Coll
        End Get
        Set(ByVal value As Double)
            mContH2O_Coll = value
        End Set
    End Property

    ''' <summary>
    ''' The -1 for both IDs and eUnknown for the execution mark an instance that has not been loaded
    ''' yet; Model starts as an empty string and every measure starts at zero.
    ''' </summary>
    Sub New()
        '-- dati tecnici 'standard' del dk
        mIDDatiArch = -1
        mGruppoDatiTecnici = -1
        mModel = ""
        mEsecuzione = eTipoEsecuzione.eUnknown
        mLarghezza = 0.0
        mC1 = 0.0
        mC2 = 0.0
        mN1 = 0.0
        mN2 = 0.0
        mNtubi = 0
        mDiamtubi = 0
        mPassoTubi = 0.0
        mKdpCollB = 0.0
        mKdpCollD = 0.0
        mEspdp = 0.0
        mContH2O = 0.0
        mContH2O_Coll = 0.0

    End Sub

    ''' <summary>
    ''' Overwrites this instance with the source's values instead of returning a new object. Every
    ''' field is a value type or a string, so afterwards the two instances change independently. A
    ''' Nothing source raises a NullReferenceException, which is not caught here.
    ''' </summary>
    Public Sub Clone(ByVal srcDuckStrip As DatiTecniciDuckStrip)
        '--- dati tecnici 'standard' del dk
        mIDDatiArch = srcDuckStrip.IDDatiArch
        mGruppoDatiTecnici = srcDuckStrip.GruppoDatiTecnici
        mModel = srcDuckStrip.Model
        mEsecuzione = srcDuckStrip.Esecuzione
        mLarghezza = srcDuckStrip.Larghezza
        mC1 = srcDuckStrip.C1
        mC2 = srcDuckStrip.C2
        mN1 = srcDuckStrip.N1
        mN2 = srcDuckStrip.N2
        mNtubi = srcDuckStrip.Ntubi
        mDiamtubi = srcDuckStrip.DiamTubi
        mPassoTubi = srcDuckStrip.PassoTubi
        mKdpCollB = srcDuckStrip.KdpCollB
        mKdpCollD = srcDuckStrip.KdpCollD
        mEspdp = srcDuckStrip.mEspdp
        mContH2O = srcDuckStrip.ContH2O
        mContH2O_Coll = srcDuckStrip.ContH2O_Coll

    End Sub

    ''' <summary>
    ''' Returns True only if every column is read and converted. A missing column, a DBNull value or
    ''' a value CType cannot convert throws, and the catch turns that into False. Fields assigned
    ''' before the failing column keep their new values, so a False result can leave the instance
    ''' partly updated. Model is not read from the row and keeps whatever value it had before.
    ''' </summary>
    Overridable Function LoadData(ByVal trmData As DataRow) As Boolean
        Dim bRetValue As Boolean = False
        Try
            '--- dati tecnici 'standard' del dk
            mIDDatiArch = CType(trmData.Item("ID"), Integer)
            mGruppoDatiTecnici = CType(trmData.Item("GruppoDatiTecnici"), Integer)

            mEsecuzione = CType(trmData.Item("Esecuzione"), eTipoEsecuzione)
            mLarghezza = CType(trmData.Item("Larghezza"), Double)
            mC1 = CType(trmData.Item("C1"), Double)
            mC2 = CType(trmData.Item("C2"), Double)
            mN1 = CType(trmData.Item("N1"), Double)
            mN2 = CType(trmData.Item("N2"), Double)
            mNtubi = CType(trmData.Item("Ntubi"), Integer)
            mDiamtubi = CType(trmData.Item("Diamtubi"), Integer)
            mPassoTubi = CType(trmData.Item("PassoTubi"), Double)
            mKdpCollB = CType(trmData.Item("KdpCollB"), Double)
            mKdpCollD = CType(trmData.Item("KdpCollD"), Double)
            mEspdp = CType(trmData.Item("Espdp"), Double)
            mContH2O = CType(trmData.Item("ContH2O"), Double)
            mContH2O_Coll = CType(trmData.Item("ContH2O_Coll"), Double)

            ' Reached only after all the assignments above have succeeded.
            bRetValue = True
        Catch ex As Exception
            bRetValue = False
        End Try

        Return bRetValue

    End Function

End Class

End Namespace
