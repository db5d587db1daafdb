' Defines a terminal node that extends Nodo with four calculated values: PortataCalc, DPCalc,
' ResaCalc and mContH2O. All four start at zero, and Clone copies them from another terminal node.
' The overrides below hand these values back to the Rete calculation through the base class's
' PortataNodo, DPValle, DPTerminale and ContH2OTerminale hooks.
Namespace Classes
<Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> 
Public Class NodoTerminale
    Inherits Nodo

    Protected mPortataCalc As Double = 0
    Protected mDPCalc As Double = 0
    Protected mResaCalc As Double = 0
    Protected mContH2O As Double = 0

    Public Property PortataCalc As Double
        Get
            Return mPortataCalc
        End Get
        Set(value As Double)
            mPortataCalc = value
        End Set
    End Property

    Public Property DPCalc As Double
        Get
            Return mDPCalc
        End Get
        Set(value As Double)
            mDPCalc = value
        End Set
    End Property

    Public Property ResaCalc As Double
        Get
            Return mResaCalc
        End Get
        Set(value As Double)
            mResaCalc = value
        End Set
    End Property
    
    Public Sub New(ParentRete As Rete)
        MyBase.New(ParentRete)
        mPortataCalc = 0
        mResaCalc = 0
        mDPCalc = 0
        mContH2O = 0
    End Sub

    Public Sub New(ParentRete As Rete, id As Integer)
        MyBase.New(ParentRete, id)
        mPortataCalc = 0
        mResaCalc = 0
        mDPCalc = 0
        mContH2O = 0
    End Sub

    Public Overrides Sub Clone(srcNodo As Nodo)
        Dim nt As NodoTerminale

        ' The base fields are copied first. If srcNodo is not a NodoTerminale, the cast below
        ' throws and the exception is swallowed, so this node keeps the base copy and its own
        ' calculated values stay unchanged.
        MyBase.Clone(srcNodo)

        Try
            nt = CType(srcNodo, NodoTerminale)
            mPortataCalc = nt.PortataCalc
            mDPCalc = nt.DPCalc
            mResaCalc = nt.ResaCalc
            mContH2O = nt.mContH2O
        Catch ex As Exception

        End Try
    End Sub

    Public Overrides Function GetPortataNodo() As Double
        Dim rValue As Double = 0
        ' A node with no children, or with a Nothing child list, reports its own PortataCalc. Once
        ' it has children, it defers to the base computation instead.
        If (mNodiFigli Is Nothing) OrElse (mNodiFigli.Count = 0) Then
            rValue = mPortataCalc
        Else
            rValue = MyBase.GetPortataNodo
        End If
        Return rValue
    End Function

    Public Overrides Function GetDPValle() As Double
        ' Adds this node's own DPCalc on top of the base value. For example, a base value of 1.5
        ' plus a DPCalc of 0.3 gives 1.8.
        Return MyBase.GetDPValle() + DPCalc
    End Function

    Public Overrides Function CalcolaContH2OTerminale() As Double
        Return mContH2O
    End Function

    Public Overrides Function GetDPTerminale() As Double
        Return DPCalc
    End Function

 
    ''' <summary>
    ''' Returns 0 at this level; it is Overridable so derived nodes can supply their own value.
    ''' </summary>
    Public Overridable Function GetDPCollegamenti() As Double
        Return 0
    End Function

End Class
End Namespace
