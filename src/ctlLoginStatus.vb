' Displays a scrolling log of HTML-enabled text messages in a panel on a user control.
' LogCollection creates one label per message, adds it to the panel and its own list, and returns
' a generated name. Callers pass that name to UpdateMessage to rewrite the label later.
Imports DevExpress.XtraEditors

Public Class ctlLoginStatus
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Always reports 350 by 200, ignoring the proposed size.
    ''' </summary>
    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Return New Size(350, 200)
    End Function

    Public Class LogCollection
        Inherits List(Of DevExpress.XtraEditors.LabelControl)
        Private Panel As DevExpress.XtraEditors.XtraScrollableControl
        Public Sub New(ByVal Panel As DevExpress.XtraEditors.XtraScrollableControl)
            Me.Panel = Panel
        End Sub


        Public Shadows Function Add(ByVal Message As String) As String
            Dim NewLabel As New LabelControl
            NewLabel.Text = Message
            NewLabel.AllowHtmlString = True
            Panel.Controls.Add(NewLabel)
            NewLabel.Dock = DockStyle.Top
            ' A fresh GUID gives each label a unique key for the ContainsKey lookup in
            ' UpdateMessage.
            NewLabel.Name = Guid.NewGuid.ToString()
            NewLabel.BringToFront()
            Panel.ScrollControlIntoView(NewLabel)
            MyBase.Add(NewLabel)
            Add = NewLabel.Name
        End Function

        Public Sub UpdateMessage(ByVal ID As String, ByVal Message As String)
            ' Unknown or already removed IDs are silently ignored.
            If Panel.Controls.ContainsKey(ID) Then
                Panel.Controls(ID).Text = Message
            End If
        End Sub

        Public Sub Clear()
            ' Always removing index 0 until empty sends every label through Remove, which also
            ' disposes it.
            While Me.Count <> 0
                Me.Remove(Me.Item(0))
            End While
        End Sub

        Public Shadows Function Remove(ByVal Item As LabelControl) As Boolean
            If Panel.Controls.Contains(Item) Then
                Panel.Controls.Remove(Item)
            End If
            MyBase.Remove(Item)
            Item.Dispose()
        End Function

        Private Shadows Sub Add(ByVal Item As LabelControl)
            MyBase.Add(Item)
        End Sub

    End Class

    ''' <summary>
    ''' Bound to pnlResults in the constructor.
    ''' </summary>
    Public Logs As LogCollection
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Logs = New LogCollection(Me.pnlResults)

    End Sub
End Class
