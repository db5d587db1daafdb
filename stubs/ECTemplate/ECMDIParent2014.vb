' Stand-in for the maker's 2014-style main window (ECTemplate.ECMDIParent2014): the ribbon layout of
' ECMDIParent, its window-switch button and the enums of its tabs, command bar and home actions.
Namespace ECTemplate

    Public Class ECMDIParent2014
        Inherits ECMDIParent

        ''' <summary>The six home actions, by their slot (0-5) in the home page's shortcut list; the
        ''' previous/next operations take the slots of Close and Send.</summary>
        Public Enum e_Operation
            eNew = 0
            eOpen = 1
            eClose = 2
            eSave = 3
            eSaveAs = 4
            eSend = 5
            ePrecedente = eClose
            eSuccessivo = eSend
        End Enum

        ''' <summary>Groups of ribbon tabs, as bits of the tabs' Tag.</summary>
        <Flags>
        Public Enum enuTABsTransmission
            tabCommand = 1
            tabDatiInput = 2
            tabEdificio = 32
            tabElaborazioneHM = 64
            tabComparazione = 128
            tabReportInput = 256
            tabConfiguratoreTabellare = 512
        End Enum

        ''' <summary>Command-bar codes (the buttons' Tag and the children's CmdBarLinkCode).</summary>
        Public Enum enuCmdBar
            cmdRiepilogoTpl = 8
        End Enum

        Private _switchWinBtn As RibbonButton

        ''' <summary>A drop-down ribbon button listing the program's windows; an entry brings its
        ''' window to the front.</summary>
        Public Property SwitchWinBtn2014 As RibbonButton
            Get
                Return _switchWinBtn
            End Get
            Set(value As RibbonButton)
                _switchWinBtn = value
                WindowsChanged()
            End Set
        End Property

        ''' <summary>The quick strip's New, Open and Save follow the ribbon's quick-access items at
        ''' their places, which the program switches off while an editor holds the window.</summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            Dim ribbon = Controls.OfType(Of Ribbon)().FirstOrDefault()
            If ribbon IsNot Nothing Then
                For i = 0 To Math.Min(QuickButtons.Count, ribbon.QuickAcessToolbar.Items.Count) - 1
                    QuickButtons(i).RibbonItem = ribbon.QuickAcessToolbar.Items(i)
                Next
            End If
            MyBase.OnLoad(e)
        End Sub

        Protected Friend Overrides Sub WindowsChanged()
            If _switchWinBtn Is Nothing Then Return
            _switchWinBtn.DropDownItems.Clear()
            If _ManagerForm Is Nothing Then Return
            For Each w In _ManagerForm.Windows
                Dim entry As New RibbonButton(w.Text) With {.Checked = w Is Me}
                AddHandler entry.Click, Sub()
                                            If w.WindowState = FormWindowState.Minimized Then w.WindowState = FormWindowState.Normal
                                            w.Activate()
                                        End Sub
                _switchWinBtn.DropDownItems.Add(entry)
            Next
        End Sub

    End Class

End Namespace
