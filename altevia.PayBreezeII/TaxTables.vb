' Shows every entry of gValidStates as a checkable list item, with checks set from a clone of the
' global tax engine. The constructor clones gEngine before filling the list, and OK or Cancel only
' sets DialogResult and closes. Option Compare Text makes the "Federal Tax Only" match
' case-insensitive.
Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.Wrapper

Public Class TaxTables

    Friend Sub New() 
        MyBase.New()

        InitializeComponent()

        ' This must run before LoadStates, which reads mEngine.StateTaxObj.
        mEngine = CType(gEngine.Clone(), TaxWrapper)

        LoadStates()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadStates()
        Dim x As ITaxObjInfo
        Dim t As Tuple
        Dim mFed As Boolean

        Me.StatesCheckedListBox.Items.Clear()

        For Each x In gValidStates.Values
            t = New Tuple()

            t.Abr = x.Abr

            ' An item is checked if it is the federal-only entry or its Id equals the engine's
            ' current state tax object id.
            mFed = False
            If x.Name = "Federal Tax Only" Then
                t.Name = "Federal"
                mFed = True
            Else
                t.Name = x.Name
                If x.Id = mEngine.StateTaxObj.TaxObjId Then mFed = True
            End If
            mTuples.Add(t)

            Me.StatesCheckedListBox.Items.Add(t, mFed)
        Next

    End Sub

    Private mTuples As New List(Of Tuple)
    Private mEngine As TaxWrapper

    Friend Class Tuple
        Public Abr As String
        Public Name As String

        ''' <summary>
        ''' The list box shows this text for each item.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class
End Class
