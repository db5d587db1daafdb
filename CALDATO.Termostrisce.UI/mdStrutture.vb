' Row records for data grids and a combo list describe building zones, heating strips, units, pipe
' segments and pipe diameters. gridElementData holds the shared identity values; the zone, strip,
' unit and segment structures each embed one copy in mData and forward ID, IDUnivoco, Piano,
' NTTType and NTTRete to it, so those five properties behave the same in every row type. Numeric
' setters store the full value, while getters round it, so the stored data keeps its precision and
' only what is read back is rounded. Read-only Descr properties turn an enum field into display
' text and fall back to an empty string for any value they do not list. Because all of these are
' structures, assigning one to a variable or reading it out of a collection copies it, so changing
' the copy leaves the original row untouched.
Imports Valvano
Imports CALDATO.Termostrisce.UI.Modules.SbConstants

Public Module mdStrutture
    ''' <summary>
    ''' Holds the identity values shared by every grid row type; on a new instance the integers
    ''' start at 0 and IDUnivoco at Nothing, so callers must set the fields they rely on.
    ''' </summary>
    Public Structure gridElementData
        Dim mID As Integer
        Dim mIDUnivoco As String
        Dim mPiano As Integer
        Dim mNTTType As Integer
        Dim mNTTRete As Integer

        Property ID As Integer
            Get
                Return mID
            End Get
            Set(value As Integer)
                mID = value
            End Set
        End Property

        Property IDUnivoco As String
            Get
                Return mIDUnivoco
            End Get
            Set(value As String)
                mIDUnivoco = value
            End Set
        End Property

        Property Piano() As Integer
            Get
                Return mPiano
            End Get
            Set(ByVal Value As Integer)
                mPiano = Value
            End Set
        End Property

        Property NTTType() As Integer
            Get
                Return mNTTType
            End Get
            Set(ByVal Value As Integer)
                mNTTType = Value
            End Set
        End Property

        Property NTTRete() As Integer
            Get
                Return mNTTRete
            End Get
            Set(ByVal Value As Integer)
                mNTTRete = Value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Row for a zone grid; the identity properties read and write the embedded mData rather than
    ''' fields of their own, so a zone's ID and its mData.ID are always the same value.
    ''' </summary>
    Public Structure gridZonaData
        ''' <summary>
        ''' Embedded identity block; because it is a structure field written through Me, setting ID
        ''' or Piano changes this instance in place rather than a temporary copy.
        ''' </summary>
        Dim mData As gridElementData
        Dim mZona As String
        Dim mDescrPiano As String
        Dim mProgressivo As String
        Dim mTemperatura As Double
        Dim mLunghezza As Double
        Dim mLarghezza As Double
        Dim mAltezza As Double
        Dim mSuperficie As Double
        Dim mFabbisogno As Double
        Dim mPotStrisce As Double
        ''' <summary>
        ''' Declared as Object, so it can hold a value of any type, or Nothing; nothing here checks
        ''' or converts it.
        ''' </summary>
        Dim mVerificaPot As Object

        Property ID As Integer
            Get
                Return mData.ID
            End Get
            Set(value As Integer)
                ' Writes through to the embedded structure; the other four identity setters follow
                ' the same pattern.
                mData.ID = value
            End Set
        End Property

        Property IDUnivoco As String
            Get
                Return mData.IDUnivoco
            End Get
            Set(value As String)
                mData.IDUnivoco = value
            End Set
        End Property

        Property Piano() As Integer
            Get
                Return mData.Piano
            End Get
            Set(ByVal Value As Integer)
                mData.Piano = Value
            End Set
        End Property

        Property NTTType() As Integer
            Get
                Return mData.NTTType
            End Get
            Set(ByVal Value As Integer)
                mData.NTTType = Value
            End Set
        End Property

        Property NTTRete() As Integer
            Get
                Return mData.NTTRete
            End Get
            Set(ByVal Value As Integer)
                mData.NTTRete = Value
            End Set
        End Property

        Property DescrPiano() As String
            Get
                Return mDescrPiano
            End Get
            Set(ByVal Value As String)
                mDescrPiano = Value
            End Set
        End Property

        Property Zona() As String
            Get
                Return mZona
            End Get
            Set(ByVal Value As String)
                mZona = Value
            End Set
        End Property

        Property Progressivo() As String
            Get
                Return mProgressivo
            End Get
            Set(ByVal Value As String)
                mProgressivo = Value
            End Set
        End Property

        Property Temperatura() As Double
            Get
                ' Rounds only when read, with the default Math.Round mode, which sends exact
                ' midpoints to the even digit; a stored 21.456 reads back as 21.46, and the stored
                ' value keeps all its digits.
                Return Math.Round(mTemperatura, 2)
            End Get
            Set(ByVal Value As Double)
                mTemperatura = Value
            End Set
        End Property

        Property Lunghezza() As Double
            Get
                Return Math.Round(mLunghezza, 2)
            End Get
            Set(ByVal Value As Double)
                mLunghezza = Value
            End Set
        End Property

        Property Larghezza() As Double
            Get
                Return Math.Round(mLarghezza, 2)
            End Get
            Set(ByVal Value As Double)
                mLarghezza = Value
            End Set
        End Property

        Property Altezza() As Double
            Get
                Return Math.Round(mAltezza, 2)
            End Get
            Set(ByVal Value As Double)
                mAltezza = Value
            End Set
        End Property

        Property Superficie() As Double
            Get
                ' Superficie is stored as given and is not computed from Lunghezza and Larghezza,
                ' so the three values can disagree if a caller sets them separately.
                Return Math.Round(mSuperficie, 2)
            End Get
            Set(ByVal Value As Double)
                mSuperficie = Value
            End Set
        End Property

        Property Fabbisogno() As Double
            Get
                ' Rounded to whole units on read; with midpoint-to-even rounding, 1500.5 reads
                ' back as 1500 while 1501.5 reads back as 1502.
                Return Math.Round(mFabbisogno, 0)
            End Get
            Set(ByVal Value As Double)
                mFabbisogno = Value
            End Set
        End Property

        Property PotStrisce() As Double
            Get
                ' Also rounded to whole units, so comparing Fabbisogno with PotStrisce through
                ' these getters compares rounded values, not the stored ones.
                Return Math.Round(mPotStrisce, 0)
            End Get
            Set(ByVal Value As Double)
                mPotStrisce = Value
            End Set
        End Property

        Property VerificaPot() As Object
            Get
                Return mVerificaPot
            End Get
            Set(ByVal Value As Object)
                mVerificaPot = Value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Row for a strip grid; it reuses the same identity forwarding as the zone row and adds model,
    ''' connection type and hydraulic values.
    ''' </summary>
    Public Structure gridStrisciaData
        Dim mData As gridElementData
        Dim mZona As String
        Dim mDescrPiano As String
        Dim mProgressivo As String
        Dim mModello As String
        ''' <summary>
        ''' Stored as the enum; DescrTipoAR builds the display text from it on each read.
        ''' </summary>
        Dim mTipoAR As eTipoPosAttTermostriscia
        Dim mLunghezza As Double
        Dim mResaTot As Double
        Dim mPortata As Double
        Dim mDp As Double
        Dim mContH2O As Double

        Property ID As Integer
            Get
                Return mData.ID
            End Get
            Set(value As Integer)
                mData.ID = value
            End Set
        End Property

        Property IDUnivoco As String
            Get
                Return mData.IDUnivoco
            End Get
            Set(value As String)
                mData.IDUnivoco = value
            End Set
        End Property

        Property Piano() As Integer
            Get
                Return mData.Piano
            End Get
            Set(ByVal Value As Integer)
                mData.Piano = Value
            End Set
        End Property

        Property NTTType() As Integer
            Get
                Return mData.NTTType
            End Get
            Set(ByVal Value As Integer)
                mData.NTTType = Value
            End Set
        End Property

        Property NTTRete() As Integer
            Get
                Return mData.NTTRete
            End Get
            Set(ByVal Value As Integer)
                mData.NTTRete = Value
            End Set
        End Property

        Property DescrPiano() As String
            Get
                Return mDescrPiano
            End Get
            Set(ByVal Value As String)
                mDescrPiano = Value
            End Set
        End Property

        Property Zona() As String
            Get
                Return mZona
            End Get
            Set(ByVal Value As String)
                mZona = Value
            End Set
        End Property

        Property Progressivo() As String
            Get
                Return mProgressivo
            End Get
            Set(ByVal Value As String)
                mProgressivo = Value
            End Set
        End Property

        Property Modello() As String
            Get
                Return mModello
            End Get
            Set(ByVal Value As String)
                mModello = Value
            End Set
        End Property

        Property TipoAR() As eTipoPosAttTermostriscia
            Get
                Return mTipoAR
            End Get
            Set(ByVal Value As eTipoPosAttTermostriscia)
                mTipoAR = Value
            End Set
        End Property

        ''' <summary>
        ''' Maps each listed connection type to a resource string passed through
        ''' EcBase.ECStringFormat; any other enum value, including one never set, returns an empty
        ''' string instead of raising an error.
        ''' </summary>
        ReadOnly Property DescrTipoAR() As String
            Get
                Select Case mTipoAR
                    Case eTipoPosAttTermostriscia.eDStessoLato
                        Return EcBase.ECStringFormat(My.Resources.Resources.strValDSameSide)
                    Case eTipoPosAttTermostriscia.eDSerie
                        Return EcBase.ECStringFormat(My.Resources.Resources.strValDSeries)
                    Case eTipoPosAttTermostriscia.eBSerire
                        Return EcBase.ECStringFormat(My.Resources.Resources.strValBSeries)
                    Case eTipoPosAttTermostriscia.eBAbbinati
                        Return EcBase.ECStringFormat(My.Resources.Resources.strValBCoupled)
                    Case eTipoPosAttTermostriscia.eBLatiOpposti
                        Return EcBase.ECStringFormat(My.Resources.Resources.strValBOpposite)
                    Case Else
                        ' Reached for values outside the five listed cases, which leaves the grid
                        ' cell blank.
                        Return ""
                End Select
            End Get
        End Property

        Property Lunghezza() As Double
            Get
                ' The strip length is rounded to whole units here, unlike the zone and segment
                ' lengths, which keep two decimals; a stored 1234.6 reads back as 1235.
                Return Math.Round(mLunghezza, 0)
            End Get
            Set(ByVal Value As Double)
                mLunghezza = Value
            End Set
        End Property

        Property ResaTot() As Double
            Get
                Return Math.Round(mResaTot, 0)
            End Get
            Set(ByVal Value As Double)
                mResaTot = Value
            End Set
        End Property

        Property Portata() As Double
            Get
                ' Keeps two decimals, for example 0.125 stored as a double reads back as a
                ' two-decimal value close to 0.12 or 0.13 depending on its binary form, so tests
                ' should not rely on exact midpoints.
                Return Math.Round(mPortata, 2)
            End Get
            Set(ByVal Value As Double)
                mPortata = Value
            End Set
        End Property

        Property Dp() As Double
            Get
                ' Rounded to whole units on read, while the segment pressure drops in
                ' gridTrattoData keep one decimal.
                Return Math.Round(mDp, 0)
            End Get
            Set(ByVal Value As Double)
                mDp = Value
            End Set
        End Property

        Property ContH2O() As Double
            Get
                ' One decimal on read; 3.14 reads back as 3.1.
                Return Math.Round(mContH2O, 1)
            End Get
            Set(ByVal Value As Double)
                mContH2O = Value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Row for a unit grid; besides the shared identity it carries the model plus two enum
    ''' settings, each with a read-only text form.
    ''' </summary>
    Public Structure gridUnitaSbData
        Dim mData As gridElementData
        Dim mZona As String
        Dim mDescrPiano As String
        Dim mProgressivo As String
        Dim mModello As String
        Dim mPolarita As eNumeroPoliMotoreUSP
        Dim mTubiBatteria As eTipoTubiBatteriaUSP

        Property ID As Integer
            Get
                Return mData.ID
            End Get
            Set(value As Integer)
                mData.ID = value
            End Set
        End Property

        Property IDUnivoco As String
            Get
                Return mData.IDUnivoco
            End Get
            Set(value As String)
                mData.IDUnivoco = value
            End Set
        End Property

        Property Piano() As Integer
            Get
                Return mData.Piano
            End Get
            Set(ByVal Value As Integer)
                mData.Piano = Value
            End Set
        End Property

        Property NTTType() As Integer
            Get
                Return mData.NTTType
            End Get
            Set(ByVal Value As Integer)
                mData.NTTType = Value
            End Set
        End Property

        Property NTTRete() As Integer
            Get
                Return mData.NTTRete
            End Get
            Set(ByVal Value As Integer)
                mData.NTTRete = Value
            End Set
        End Property

        Property DescrPiano() As String
            Get
                Return mDescrPiano
            End Get
            Set(ByVal Value As String)
                mDescrPiano = Value
            End Set
        End Property

        Property Zona() As String
            Get
                Return mZona
            End Get
            Set(ByVal Value As String)
                mZona = Value
            End Set
        End Property

        Property Progressivo() As String
            Get
                Return mProgressivo
            End Get
            Set(ByVal Value As String)
                mProgressivo = Value
            End Set
        End Property

        Property Modello() As String
            Get
                Return mModello
            End Get
            Set(ByVal Value As String)
                mModello = Value
            End Set
        End Property

        ''' <summary>
        ''' Stores the enum; DescrPolarita derives its label from it, so there is no separate text
        ''' field to keep in sync.
        ''' </summary>
        Property Polarita() As eNumeroPoliMotoreUSP
            Get
                Return mPolarita
            End Get
            Set(ByVal Value As eNumeroPoliMotoreUSP)
                mPolarita = Value
            End Set
        End Property

        ReadOnly Property DescrPolarita() As String
            Get
                ' Returns fixed literal text for the two listed pole counts rather than a resource
                ' string, so these labels do not change with the resource language; other values
                ' give an empty string.
                Select Case mPolarita
                    Case eNumeroPoliMotoreUSP.e6Poli
                        Return "6 Poli"
                    Case eNumeroPoliMotoreUSP.e8Poli
                        Return "8 Poli"
                    Case Else
                        Return ""
                End Select
            End Get
        End Property

        Property TubiBatteria() As eTipoTubiBatteriaUSP
            Get
                Return mTubiBatteria
            End Get
            Set(ByVal Value As eTipoTubiBatteriaUSP)
                mTubiBatteria = Value
            End Set
        End Property

        ReadOnly Property DescrTubiBatteria() As String
            Get
                ' Same pattern as DescrPolarita: fixed literal text for the two listed tube
                ' materials and an empty string for anything else.
                Select Case mTubiBatteria
                    Case eTipoTubiBatteriaUSP.eRame
                        Return "Rame"
                    Case eTipoTubiBatteriaUSP.eAcciaio
                        Return "Acciaio"
                    Case Else
                        Return ""
                End Select
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Row for a pipe segment grid, recording the inlet and outlet node numbers with their terminal
    ''' labels, the pipe chosen and the flow and pressure values for the segment.
    ''' </summary>
    Public Structure gridTrattoData
        Dim mData As gridElementData
        Dim mDescrPiano As String
        ''' <summary>
        ''' Node numbers are stored as integers while the matching terminal labels are strings, so a
        ''' segment can carry a node number with an empty or Nothing label.
        ''' </summary>
        Dim mNodoIn As Integer
        Dim mNumTerminaleIN As String
        Dim mNodoOut As Integer
        Dim mNumTerminaleOUT As String
        Dim mLunghezza As Double
        Dim mGruppo As Integer
        ''' <summary>
        ''' IDtubo, DNTubo and DescrTubo are independent fields; setting one does not update the
        ''' others, so a caller that changes the pipe must set all three together to keep them
        ''' consistent.
        ''' </summary>
        Dim mIDtubo As Integer
        Dim mDNTubo As String
        Dim mDescrTubo As String
        Dim mPortata As Double
        Dim mVelocita As Double
        Dim mDPTubo As Double
        Dim mDPAccid As Double
        Dim mDPBil As Double
        Dim mDPValle As Double
        Dim mDPTerminale As Double

        Property ID As Integer
            Get
                Return mData.ID
            End Get
            Set(value As Integer)
                mData.ID = value
            End Set
        End Property

        Property IDUnivoco As String
            Get
                Return mData.IDUnivoco
            End Get
            Set(value As String)
                mData.IDUnivoco = value
            End Set
        End Property

        Property Piano() As Integer
            Get
                Return mData.Piano
            End Get
            Set(ByVal Value As Integer)
                mData.Piano = Value
            End Set
        End Property

        Property NTTType() As Integer
            Get
                Return mData.NTTType
            End Get
            Set(ByVal Value As Integer)
                mData.NTTType = Value
            End Set
        End Property

        Property NTTRete() As Integer
            Get
                Return mData.NTTRete
            End Get
            Set(ByVal Value As Integer)
                mData.NTTRete = Value
            End Set
        End Property

        Property DescrPiano() As String
            Get
                Return mDescrPiano
            End Get
            Set(ByVal Value As String)
                mDescrPiano = Value
            End Set
        End Property

        Property NodoIn() As Integer
            Get
                Return mNodoIn
            End Get
            Set(ByVal Value As Integer)
                mNodoIn = Value
            End Set
        End Property

        Property NumTerminaleIN() As String
            Get
                Return mNumTerminaleIN
            End Get
            Set(ByVal Value As String)
                mNumTerminaleIN = Value
            End Set
        End Property

        Property NodoOut() As Integer
            Get
                Return mNodoOut
            End Get
            Set(ByVal Value As Integer)
                mNodoOut = Value
            End Set
        End Property

        Property NumTerminaleOUT() As String
            Get
                Return mNumTerminaleOUT
            End Get
            Set(ByVal Value As String)
                mNumTerminaleOUT = Value
            End Set
        End Property

        Property Lunghezza() As Double
            Get
                ' Segment length keeps two decimals on read; 12.345 stored may read back as 12.34
                ' or 12.35 because of the binary form of the double.
                Return Math.Round(mLunghezza, 2)
            End Get
            Set(ByVal Value As Double)
                mLunghezza = Value
            End Set
        End Property

        Property Gruppo() As Integer
            Get
                Return mGruppo
            End Get
            Set(ByVal Value As Integer)
                mGruppo = Value
            End Set
        End Property

        Property IDtubo() As Integer
            Get
                Return mIDtubo
            End Get
            Set(ByVal Value As Integer)
                mIDtubo = Value
            End Set
        End Property

        Property DNTubo() As String
            Get
                Return mDNTubo
            End Get
            Set(ByVal Value As String)
                mDNTubo = Value
            End Set
        End Property

        Property DescrTubo() As String
            Get
                Return mDescrTubo
            End Get
            Set(ByVal Value As String)
                mDescrTubo = Value
            End Set
        End Property

        Property Portata() As Double
            Get
                ' Flow and velocity both keep two decimals on read, matching the strip row's
                ' Portata.
                Return Math.Round(mPortata, 2)
            End Get
            Set(ByVal Value As Double)
                mPortata = Value
            End Set
        End Property

        Property Velocita() As Double
            Get
                Return Math.Round(mVelocita, 2)
            End Get
            Set(ByVal Value As Double)
                mVelocita = Value
            End Set
        End Property

        Property DPTubo() As Double
            Get
                ' The five pressure drop getters each round to one decimal on their own; summing
                ' the rounded values can differ from rounding the sum of the stored values, for
                ' example 1.04 + 1.04 reads as 1.0 + 1.0 = 2.0 while the stored total 2.08 would
                ' round to 2.1.
                Return Math.Round(mDPTubo, 1)
            End Get
            Set(ByVal Value As Double)
                mDPTubo = Value
            End Set
        End Property

        Property DPAccid() As Double
            Get
                Return Math.Round(mDPAccid, 1)
            End Get
            Set(ByVal Value As Double)
                mDPAccid = Value
            End Set
        End Property

        Property DPBil() As Double
            Get
                Return Math.Round(mDPBil, 1)
            End Get
            Set(ByVal Value As Double)
                mDPBil = Value
            End Set
        End Property

        Property DPValle() As Double
            Get
                Return Math.Round(mDPValle, 1)
            End Get
            Set(ByVal Value As Double)
                mDPValle = Value
            End Set
        End Property

        Property DPTerminale() As Double
            Get
                Return Math.Round(mDPTerminale, 1)
            End Get
            Set(ByVal Value As Double)
                mDPTerminale = Value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Item for a pipe diameter combo box, pairing the pipe ID with its diameter text; ToString
    ''' returns the text, so a list control that shows items through ToString displays the diameter
    ''' while the ID stays available for lookup.
    ''' </summary>
    Public Structure cmbDNTubo
        Dim mIDTubo As Integer
        Dim mDNTubo As String

        Property IDTubo() As Integer
            Get
                Return mIDTubo
            End Get
            Set(ByVal Value As Integer)
                mIDTubo = Value
            End Set
        End Property

        Property DNTubo() As String
            Get
                Return mDNTubo
            End Get
            Set(ByVal Value As String)
                mDNTubo = Value
            End Set
        End Property

        ''' <summary>
        ''' Sets both fields at once; the parameterless constructor that every structure also has
        ''' leaves IDTubo at 0 and DNTubo at Nothing.
        ''' </summary>
        Public Sub New(ByVal ID As Integer, ByVal DN As String)
            mIDTubo = ID
            mDNTubo = DN
        End Sub

        ''' <summary>
        ''' Returns the diameter text unchanged, so an item built without a diameter returns Nothing
        ''' here and shows as a blank entry.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return mDNTubo
        End Function
    End Structure
End Module
