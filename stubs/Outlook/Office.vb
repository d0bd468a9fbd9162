' Stand-in for the Office type library (Microsoft.Office.Core) as the add-in calls it: command bars
' of the Outlook 2003 compose window and the ribbon interfaces of Outlook 2007 and later. Only the
' members that BribeLio uses are here.
Namespace Microsoft.Office.Core

    Public Enum MsoControlType
        msoControlButton = 1
    End Enum

    Public Enum MsoButtonStyle
        msoButtonAutomatic = 0
        msoButtonIcon = 1
        msoButtonCaption = 2
        msoButtonIconAndCaption = 3
    End Enum

    Public Interface IRibbonExtensibility
        Function GetCustomUI(ByVal RibbonID As String) As String
    End Interface

    Public Interface IRibbonControl
        ReadOnly Property Id() As String
        ReadOnly Property Context() As Object
        ReadOnly Property Tag() As String
    End Interface

    Public Class CommandBars
        Private colBars As New System.Collections.Generic.List(Of CommandBar)

        Default Public ReadOnly Property Item(ByVal Index As Object) As CommandBar
            Get
                For Each oBar As CommandBar In colBars
                    If oBar.Name = CStr(Index) Then Return oBar
                Next
                ' An unknown name makes and keeps a new, empty bar in this stub, unlike Office,
                ' where an index that names no bar raises an error.
                Dim oNewBar As New CommandBar(CStr(Index))
                colBars.Add(oNewBar)
                Return oNewBar
            End Get
        End Property
    End Class

    Public Class CommandBar
        Public ReadOnly Name As String
        Public Visible As Boolean
        Public ReadOnly Controls As New CommandBarControls

        Public Sub New(ByVal sName As String)
            Name = sName
        End Sub

        ' Finds the first control of the given type whose Tag matches; Nothing where none does.
        Public Function FindControl(Optional ByVal Type As Object = Nothing, Optional ByVal Id As Object = Nothing, _
                                    Optional ByVal Tag As Object = Nothing, Optional ByVal Visible As Object = Nothing, _
                                    Optional ByVal Recursive As Object = Nothing) As CommandBarControl
            For Each oControl As CommandBarControl In Controls
                ' Only Type and Tag are tested here, and Id, Visible and Recursive are ignored,
                ' unlike Office, where they narrow or widen the search.
                If (Type Is Nothing OrElse CInt(Type) = oControl.Type) AndAlso (Tag Is Nothing OrElse CStr(Tag) = oControl.Tag) Then
                    Return oControl
                End If
            Next
            Return Nothing
        End Function
    End Class

    Public Class CommandBarControls
        Implements IEnumerable
        Private colControls As New System.Collections.Generic.List(Of CommandBarControl)

        ' Raised when a control is added, changed or deleted, so the host can draw the bar again.
        Public Event Changed()

        Public Function Add(Optional ByVal Type As Object = Nothing, Optional ByVal Id As Object = Nothing, _
                            Optional ByVal Parameter As Object = Nothing, Optional ByVal Before As Object = Nothing, _
                            Optional ByVal Temporary As Object = Nothing) As CommandBarControl
            ' Every call appends a button in this stub whatever Type, Before or Temporary say,
            ' unlike Office, which honours them.
            Dim oButton As New CommandBarButton(Me)
            colControls.Add(oButton)
            RaiseEvent Changed()
            Return oButton
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return colControls.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return colControls.ToArray().GetEnumerator()
        End Function

        Friend Sub Remove(ByVal oControl As CommandBarControl)
            colControls.Remove(oControl)
            RaiseEvent Changed()
        End Sub

        Friend Sub Refresh()
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class CommandBarControl
        Private oParent As CommandBarControls
        Private sCaption As String = ""
        Private bVisible As Boolean
        Public Tag As String = ""
        Public ReadOnly Type As MsoControlType

        Friend Sub New(ByVal oControls As CommandBarControls, ByVal nType As MsoControlType)
            oParent = oControls
            Type = nType
        End Sub

        Public Property Caption() As String
            Get
                Return sCaption
            End Get
            Set(ByVal value As String)
                sCaption = value
                oParent.Refresh()
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return bVisible
            End Get
            Set(ByVal value As Boolean)
                bVisible = value
                oParent.Refresh()
            End Set
        End Property

        Public Sub Delete(Optional ByVal Temporary As Object = Nothing)
            oParent.Remove(Me)
        End Sub
    End Class

    Public Delegate Sub _CommandBarButtonEvents_ClickEventHandler(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)

    Public Class CommandBarButton
        Inherits CommandBarControl

        Public Style As MsoButtonStyle
        Public Picture As stdole.IPictureDisp

        Public Event Click As _CommandBarButtonEvents_ClickEventHandler

        Friend Sub New(ByVal oControls As CommandBarControls)
            MyBase.New(oControls, MsoControlType.msoControlButton)
        End Sub

        ' What a click on the button does in Outlook: raises Click.
        Public Sub Execute()
            Dim bCancelDefault As Boolean = False
            RaiseEvent Click(Me, bCancelDefault)
        End Sub
    End Class
End Namespace
