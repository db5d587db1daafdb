Imports System.Reflection
Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Modules

Namespace Classes
    <Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class LineaDuckStrip
        ''' <summary>
        ''' Until set or loaded, the IDs, Piano, Progressivo and NumeroLinea hold -1, ProgrDSerie
        ''' holds 0, and the orientation and connection type default to eHAttaccoDx and
        ''' eDStessoLato. GetData returns these values as they are.
        ''' </summary>
        Private mIDLinea As Integer = -1
        ''' <summary>
        ''' IDCalc and IDSZona travel through GetData, LoadData and Clone under their own names,
        ''' unlike IDLinea, which GetData leaves out.
        ''' </summary>
        Private mIDCalc As Integer = -1
        Private mIDSZona As Integer = -1
        Private mProgrDSerie As Integer = 0
        Private mDBCID As String = ""
        Private mPiano As Integer = -1
        Private mOrientamento As SbConstants.eOrientamentoTermostriscia = SbConstants.eOrientamentoTermostriscia.eHAttaccoDx
        Private mTipoAndataRitorno As SbConstants.eTipoPosAttTermostriscia = SbConstants.eTipoPosAttTermostriscia.eDStessoLato
        Private mModello As String = ""
        ''' <summary>
        ''' Lunghezza and Verso are whole numbers, so LoadData rounds a fractional stored value with
        ''' CInt, which rounds halves to even: 2.5 loads as 2 and 3.5 loads as 4.
        ''' </summary>
        Private mLunghezza As Integer = 0
        Private mVerso As Integer = 0
        Private mProgressivo As Integer = -1
        Private mNumeroLinea As Integer = -1
        Private mNumero As String = ""
        Private mDpStriscia As Double = 0
        ''' <summary>
        ''' The field is named PortStriscia here, but it is read from and written to the column
        ''' PortataStriscia. Every other numeric field uses one name in both places.
        ''' </summary>
        Private mPortStriscia As Double = 0
        Private mResaStriscia As Double = 0
        ''' <summary>
        ''' This is a plain Double with no unit conversion. ContH2OStrisciaStr only formats it for
        ''' display.
        ''' </summary>
        Private mContH2OStriscia As Double = 0       ' Nuovo 07-01-2015
        '
        Private mLineaDSManager As LineaDuckStripManager = New LineaDuckStripManager(Me)
        '
        Public Property IDLinea() As Integer
            Get
                Return mIDLinea
            End Get
            Set(ByVal Value As Integer)
                ' Setters store values without checks, so a caller may put back -1 or any other
                ' number, and no other field changes with it.
                mIDLinea = Value
            End Set
        End Property

        Public Property IDCalc() As Integer
            Get
                Return mIDCalc
            End Get
            Set(ByVal Value As Integer)
                mIDCalc = Value
            End Set
        End Property
        Public Property IDSZona() As Integer
            Get
                Return mIDSZona
            End Get
            Set(ByVal Value As Integer)
                mIDSZona = Value
            End Set
        End Property
        '
        Public Property ProgrDSerie() As Integer
            Get
                Return mProgrDSerie
            End Get
            Set(ByVal Value As Integer)
                mProgrDSerie = Value
            End Set
        End Property
        Public Property DBCID() As String
            Get
                Return mDBCID
            End Get
            Set(ByVal Value As String)
                mDBCID = Value
            End Set
        End Property
        Public Property Piano() As Integer
            Get
                Return mPiano
            End Get
            Set(ByVal Value As Integer)
                mPiano = Value
            End Set
        End Property
        Public Property Orientamento() As SbConstants.eOrientamentoTermostriscia
            Get
                Return mOrientamento
            End Get
            Set(ByVal Value As SbConstants.eOrientamentoTermostriscia)
                mOrientamento = Value
            End Set
        End Property
        '
        Public Property TipoAndataRitorno() As SbConstants.eTipoPosAttTermostriscia
            Get
                Return mTipoAndataRitorno
            End Get
            Set(ByVal Value As SbConstants.eTipoPosAttTermostriscia)
                ' No range check is made. The value is kept as given, and TipoAndataRitornoStr
                ' decides its label only when it is read.
                mTipoAndataRitorno = Value
            End Set
        End Property
        Public Property Modello() As String
            Get
                Return mModello
            End Get
            Set(ByVal Value As String)
                ' Modello lives only in memory. The setter and Clone are its only sources, because
                ' neither the row load nor GetData touches it.
                mModello = Value
            End Set
        End Property
        '
        ' Lunghezza.....
        Public Property Lunghezza() As Integer
            Get
                Return mLunghezza
            End Get
            Set(ByVal Value As Integer)
                mLunghezza = Value
            End Set
        End Property
        '
        Public Property Verso() As Integer
            Get
                Return mVerso
            End Get
            Set(ByVal Value As Integer)
                mVerso = Value
            End Set
        End Property
        '
        Public Property Progressivo() As Integer
            Get
                Return mProgressivo
            End Get
            Set(ByVal Value As Integer)
                mProgressivo = Value
            End Set
        End Property
        '
        Public Property NumeroLinea() As Integer
            Get
                Return mNumeroLinea
            End Get
            Set(ByVal Value As Integer)
                mNumeroLinea = Value
            End Set
        End Property
        '
        Public Property Numero() As String
            Get
                ' Numero is text, separate from the Integer NumeroLinea. GetData and LoadData
                ' carry both under their own keys.
                Return mNumero
            End Get
            Set(ByVal Value As String)
                mNumero = Value
            End Set
        End Property
        '
        ' == P O R T A T A  S T R I S C I A
        '
        Public Property PortStriscia() As Double
            Get
                Return mPortStriscia
            End Get
            Set(ByVal Value As Double)
                ' PortStrisciaStr shows the new value at once, because each Str property formats
                ' the stored field on every read.
                mPortStriscia = Value
            End Set
        End Property
        '
        Public Property DpStriscia() As Double
            Get
                Return mDpStriscia
            End Get
            Set(ByVal Value As Double)
                mDpStriscia = Value
            End Set
        End Property
        '
        Public Property ResaStriscia() As Double
            Get
                Return mResaStriscia
            End Get
            Set(ByVal Value As Double)
                mResaStriscia = Value
            End Set
        End Property
        '
        Public Property ContH2OStriscia() As Double
            Get
                Return mContH2OStriscia
            End Get
            Set(ByVal Value As Double)
                mContH2OStriscia = Value
            End Set
        End Property
        '
        Public ReadOnly Property LineaDSManager As LineaDuckStripManager
            Get
                ' Created together with the instance and bound to it. Neither Clone nor LoadData
                ' replaces it.
                Return mLineaDSManager
            End Get
        End Property
        '
        ReadOnly Property OrientamentoStr() As String
            Get
                ' Returns an empty string for any value outside the four handled orientations.
                OrientamentoStr = ""
                '
                Select Case mOrientamento
                    ' Each label comes from My.Resources, so the text follows the resource culture
                    ' in effect when the property is read, not when the orientation was set.
                    Case SbConstants.eOrientamentoTermostriscia.eHAttaccoSx
                        OrientamentoStr = My.Resources.strLab_OrientamentoTermos_HSX
                    Case SbConstants.eOrientamentoTermostriscia.eHAttaccoDx
                        OrientamentoStr = My.Resources.strLab_OrientamentoTermos_HDX
                    Case SbConstants.eOrientamentoTermostriscia.eVAttaccoTop
                        OrientamentoStr = My.Resources.strLab_OrientamentoTermos_VTop
                    Case SbConstants.eOrientamentoTermostriscia.eVAttaccoButtom
                        OrientamentoStr = My.Resources.strLab_OrientamentoTermos_VButtom
                End Select
            End Get
        End Property
        '
        ReadOnly Property TipoAndataRitornoStr() As String
            Get
                ' Returns an empty string for any connection type not listed.
                TipoAndataRitornoStr = ""
                '
                Select Case mTipoAndataRitorno
                    ' As with OrientamentoStr, the label is looked up on each read, so a change of
                    ' UI culture shows at the next access.
                    Case SbConstants.eTipoPosAttTermostriscia.eDStessoLato
                        TipoAndataRitornoStr = My.Resources.strLab_TipoPosAttTermostriscia_DStessoLato
                    Case SbConstants.eTipoPosAttTermostriscia.eDSerie
                        TipoAndataRitornoStr = My.Resources.strLab_TipoPosAttTermost_DSerie
                    Case SbConstants.eTipoPosAttTermostriscia.eBLatiOpposti
                        TipoAndataRitornoStr = My.Resources.strLab_TipoPosAttTermost_BLatiOpposti
                    Case SbConstants.eTipoPosAttTermostriscia.eBAbbinati
                        TipoAndataRitornoStr = My.Resources.strLab_TipoPosAttTermost_BAbbinati
                    ' eBSerire pairs with the BSerie resource here. Impianto.GetDPCollegamenti
                    ' maps the same member to the eCollegamento_BSerie network.
                    Case SbConstants.eTipoPosAttTermostriscia.eBSerire
                        TipoAndataRitornoStr = My.Resources.strLab_TipoPosAttTermost_BSerie
                End Select
            End Get
        End Property
        '
        ReadOnly Property PortStrisciaStr() As String
            Get
                ' Two decimals in the current culture, e.g. 1.236 gives "1.24", or "1,24" where
                ' the separator is a comma.
                Return mPortStriscia.ToString("0.00")
            End Get
        End Property
        '
        ReadOnly Property DpStrisciaStr() As String
            Get
                ' Rounded to a whole number, e.g. 12.6 gives "13".
                Return mDpStriscia.ToString("0")
            End Get
        End Property
        '
        ReadOnly Property ResaStrisciaStr() As String
            Get
                ' The value is rounded to a whole number, as in DpStrisciaStr, e.g. 845.3 gives
                ' "845". No group separator is added, so 12345.6 gives "12346".
                Return mResaStriscia.ToString("0")
            End Get
        End Property
        '
        ReadOnly Property ContH2OStrisciaStr() As String
            Get
                ' One decimal, e.g. 3.46 gives "3.5".
                Return mContH2OStriscia.ToString("0.0")
            End Get
        End Property
        ' 
        '-----------------------------------------------------
        ' Crea/carica Record su DB di Lavoro
        '-----------------------------------------------------
        Public Function GetData() As Dictionary(Of String, Object)
            ' Keys are the working-database column names that LoadData reads, and PortStriscia
            ' goes under "PortataStriscia". Enums are stored as their Integer values. IDLinea and
            ' Modello are not part of the returned data.
            Return New Dictionary(Of String, Object) From {
                {"IDCalc", mIDCalc},
                {"IDSZona", mIDSZona},
                {"ProgrDSerie", mProgrDSerie},
                {"DBCID", mDBCID},
                {"Piano", mPiano},
                {"Orientamento", CInt(mOrientamento)},
                {"TipoAndataRitorno", CInt(mTipoAndataRitorno)},
                {"Lunghezza", mLunghezza},
                {"Verso", mVerso},
                {"Progressivo", mProgressivo},
                {"NumeroLinea", mNumeroLinea},
                {"Numero", mNumero},
                {"DpStriscia", mDpStriscia},
                {"ResaStriscia", mResaStriscia},
                {"ContH2OStriscia", mContH2OStriscia},
                {"PortataStriscia", mPortStriscia}
            }
        End Function
        '
        Public Sub Clone(srcLineaDS As LineaDuckStrip)
            ' Copies every field, IDLinea and Modello included, but not LineaDSManager, which
            ' stays bound to this instance.
            mIDLinea = srcLineaDS.IDLinea
            ' Values are read through the source's public properties in field order. The strings
            ' are shared with the source, which cannot alter them afterwards because .NET strings
            ' are immutable.
            mIDCalc = srcLineaDS.IDCalc
            mIDSZona = srcLineaDS.IDSZona
            mProgrDSerie = srcLineaDS.ProgrDSerie
            mDBCID = srcLineaDS.DBCID
            mPiano = srcLineaDS.Piano
            ' Enum values are copied as they stand, out-of-range ones included, so the copy gets
            ' the same labels from OrientamentoStr and TipoAndataRitornoStr as its source.
            mOrientamento = srcLineaDS.Orientamento
            mTipoAndataRitorno = srcLineaDS.TipoAndataRitorno
            mModello = srcLineaDS.Modello
            mLunghezza = srcLineaDS.Lunghezza
            mVerso = srcLineaDS.Verso
            mProgressivo = srcLineaDS.Progressivo
            mNumeroLinea = srcLineaDS.NumeroLinea
            mNumero = srcLineaDS.Numero
            ' Doubles are copied at full precision, and rounding happens only in the Str
            ' properties, so a clone shows the same text as its source.
            mDpStriscia = srcLineaDS.DpStriscia
            mPortStriscia = srcLineaDS.PortStriscia
            mResaStriscia = srcLineaDS.ResaStriscia
            mContH2OStriscia = srcLineaDS.ContH2OStriscia
        End Sub

        ''' <summary>
        ''' The row is only read and never reassigned, so the caller's variable is unchanged even
        ''' though the parameter is ByRef.
        ''' </summary>
        Public Function LoadData(ByRef lineaDSRow As DataRow) As Boolean
            ' Any exception, such as a missing column or a DBNull value the conversions reject,
            ' returns False. Fields are assigned one by one, so those read before the failing
            ' column keep their new values and the rest keep the old ones. Modello is never read
            ' from the row.
            LoadData = False
            '
            Try
                ' CInt converts any numeric or numeric-text value. A value beyond the Integer
                ' range, e.g. 3000000000, throws OverflowException, and LoadData then returns
                ' False.
                mIDLinea = CInt(lineaDSRow("IDLinea"))
                mIDCalc = CInt(lineaDSRow("IDCalc"))
                mIDSZona = CInt(lineaDSRow("IDSZona"))
                mProgrDSerie = CInt(lineaDSRow("ProgrDSerie"))
                ' A DBNull in DBCID or Numero fails the conversion just as it does in a numeric
                ' column, and the load ends with False.
                mDBCID = CStr(lineaDSRow("DBCID"))
                mPiano = CInt(lineaDSRow("Piano"))
                ' CType accepts any integer, so a stored value outside the enum loads without
                ' error and OrientamentoStr then returns an empty string. The same holds for
                ' TipoAndataRitorno and TipoAndataRitornoStr.
                mOrientamento = CType(CInt(lineaDSRow("Orientamento")), SbConstants.eOrientamentoTermostriscia)
                mTipoAndataRitorno = CType(CInt(lineaDSRow("TipoAndataRitorno")), SbConstants.eTipoPosAttTermostriscia)
                mLunghezza = CInt(lineaDSRow("Lunghezza"))
                mVerso = CInt(lineaDSRow("Verso"))
                mProgressivo = CInt(lineaDSRow("Progressivo"))
                mNumeroLinea = CInt(lineaDSRow("NumeroLinea"))
                mNumero = CStr(lineaDSRow("Numero"))
                ' CDbl parses a text value with the current culture, so the decimal separator in
                ' stored text has to match that culture for the value to read as intended.
                mDpStriscia = CDbl(lineaDSRow("DpStriscia"))
                mResaStriscia = CDbl(lineaDSRow("ResaStriscia"))
                ' This reads PortataStriscia, the key GetData writes, so a GetData dictionary
                ' saved and loaded back returns the value to PortStriscia.
                mPortStriscia = CDbl(lineaDSRow("PortataStriscia"))
                ' This is the last field read. Return True is reached only when every column above
                ' has converted.
                mContH2OStriscia = CDbl(lineaDSRow("ContH2OStriscia"))
                ' 
                Return True
            Catch ex As Exception
                ' The exception is discarded, so the caller learns only that the load failed, not
                ' which column caused it.
                Return False
            End Try
        End Function
    End Class
End Namespace
