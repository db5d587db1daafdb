' Declares a node type that adds nothing to Nodo; both constructors only forward the parent
' network and the optional id.
Imports System.Data.SQLite

Namespace Classes

    <System.Reflection.Obfuscation(exclude:=True, ApplyToMembers:=True)>
    Public Class NodoPartenza
        Inherits Nodo

        Sub New(ParentRete As Rete)
            MyBase.New(ParentRete)
        End Sub

        Sub New(ParentRete As Rete, ByVal id As Integer)
            MyBase.New(ParentRete, id)
        End Sub

    End Class
End Namespace
