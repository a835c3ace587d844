' Stand-in for the Janus edit controls (Janus.Windows.GridEX.EditControls: MultiColumnCombo,
' IntegerUpDown, ValueListUpDown): plain WinForms controls inside, a bindable Value with a
' ValueChanged event.
Imports Janus.Windows.GridEX
Imports JanusStandIn

Namespace Janus.Windows.GridEX.EditControls
    ' A combo listing its DataSource rows (DisplayMember shown, ValueMember held in Value).
    Public Class MultiColumnCombo
        Inherits Control
        Public Event ValueChanged As EventHandler
        Public Event CloseUp As EventHandler

        Private WithEvents mBox As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDown}
        Private WithEvents mBL As IBindingList
        Private mSource As Object, mMember, mDisplay, mValueMember As String
        Private mValue As Object, mDirty As Boolean = True, mSetting As Boolean

        Public Sub New()
            Controls.Add(mBox)
            Height = mBox.PreferredHeight
        End Sub

        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value : Relist()
            End Set
        End Property
        Public Property DataMember As String
            Get
                Return mMember
            End Get
            Set(ByVal value As String)
                mMember = value : Relist()
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return mDisplay
            End Get
            Set(ByVal value As String)
                mDisplay = value : Relist()
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return mValueMember
            End Get
            Set(ByVal value As String)
                mValueMember = value : Relist()
            End Set
        End Property
        ''' <summary>
        ''' Stored but never read: the list is a one-column ComboBox that shows the DisplayMember
        ''' text, whereas the Janus control lays out its drop-down columns from this layout.
        ''' </summary>
        Public Property DesignTimeLayout As GridEXLayout
        ' Looks only.
        Public Property BorderStyle As Janus.Windows.GridEX.BorderStyle
        Public ReadOnly Property ControlStyle As New GridEXControlStyle
        Public Property HasImage As Boolean
        Public Property ImageList As ImageList
        Public Property ImageVerticalAlignment As ImageVerticalAlignment
        Public Property ThemedAreas As ComboThemedArea

        ' The ValueMember of the chosen row; setting it shows that row's DisplayMember.
        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal v As Object)
                Dim changed As Boolean = Not Util.SameValue(v, mValue) OrElse (v Is Nothing) <> (mValue Is Nothing)
                mValue = v
                ShowValue()
                If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' True when the typed text matches no row.
        Public ReadOnly Property NotInList As Boolean
            Get
                Fill()
                Return mBox.Text <> "" AndAlso mBox.FindStringExact(mBox.Text) < 0
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return mBox.Text
            End Get
            Set(ByVal value As String)
                mBox.Text = value
            End Set
        End Property

        Private Function List() As IList
            Dim ds As DataSet = TryCast(mSource, DataSet)
            If ds IsNot Nothing Then
                If String.IsNullOrEmpty(mMember) OrElse Not ds.Tables.Contains(mMember) Then Return Nothing
                Return ds.Tables(mMember).DefaultView
            End If
            If TypeOf mSource Is IListSource Then Return DirectCast(mSource, IListSource).GetList()
            Return TryCast(mSource, IList)
        End Function

        Private Sub Relist()
            mBL = TryCast(List(), IBindingList)
            mDirty = True
            ShowValue()
        End Sub

        Private Sub mBL_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles mBL.ListChanged
            mDirty = True
            If Not mBox.DroppedDown Then ShowValue()
        End Sub

        Private Sub Fill()
            If Not mDirty Then Return
            mDirty = False
            mSetting = True
            Dim t As String = mBox.Text
            mBox.Items.Clear()
            Dim l As IList = List()
            If l IsNot Nothing AndAlso Not String.IsNullOrEmpty(mValueMember) Then
                For Each o As Object In l
                    mBox.Items.Add(New GridEXValueListItem(Util.ItemValue(o, mValueMember), Util.ToText(Util.ItemValue(o, If(mDisplay, mValueMember)))))
                Next
            End If
            mSetting = False
        End Sub

        Private Sub ShowValue()
            Fill()
            mSetting = True
            Try
                Dim idx As Integer = -1
                For i As Integer = 0 To mBox.Items.Count - 1
                    If Not Util.IsEmpty(mValue) AndAlso Util.SameValue(DirectCast(mBox.Items(i), GridEXValueListItem).Value, mValue) Then idx = i : Exit For
                Next
                mBox.SelectedIndex = idx
                If idx < 0 Then mBox.Text = ""
            Finally
                mSetting = False
            End Try
        End Sub

        Private Sub mBox_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mBox.DropDown
            If mDirty Then ShowValue()
        End Sub

        Private Sub mBox_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles mBox.DropDownClosed
            RaiseEvent CloseUp(Me, EventArgs.Empty)
        End Sub

        Private Sub mBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mBox.SelectedIndexChanged
            If mSetting OrElse mBox.SelectedIndex < 0 Then Return
            Value = DirectCast(mBox.SelectedItem, GridEXValueListItem).Value
        End Sub

        Private Sub mBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mBox.TextChanged
            OnTextChanged(e)
        End Sub

        ' Typed text that names a row selects it; text that names none leaves no value.
        Private Sub mBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles mBox.Leave
            Dim i As Integer = mBox.FindStringExact(mBox.Text)
            If i >= 0 AndAlso i <> mBox.SelectedIndex Then mBox.SelectedIndex = i
            If i < 0 AndAlso mBox.Text <> "" AndAlso mValue IsNot Nothing Then mValue = Nothing : RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class IntegerUpDown
        Inherits Control
        Public Event ValueChanged As EventHandler
        Private WithEvents mBox As New Spin With {.Dock = DockStyle.Fill, .Minimum = Integer.MinValue, .Maximum = Integer.MaxValue}

        Public Sub New()
            Controls.Add(mBox)
            Height = mBox.PreferredHeight
        End Sub

        Public Property Value As Integer
            Get
                Return CInt(mBox.Value)
            End Get
            Set(ByVal v As Integer)
                mBox.Value = Math.Max(mBox.Minimum, Math.Min(mBox.Maximum, v))
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return CInt(mBox.Minimum)
            End Get
            Set(ByVal v As Integer)
                mBox.Minimum = v
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return CInt(mBox.Maximum)
            End Get
            Set(ByVal v As Integer)
                mBox.Maximum = v
            End Set
        End Property
        Public Property Increment As Integer
            Get
                Return CInt(mBox.Increment)
            End Get
            Set(ByVal v As Integer)
                mBox.Increment = v
            End Set
        End Property
        ' Looks only.
        Public Property UpDownStyle As UpDownStyle
        Public Property ImageVerticalAlignment As ImageVerticalAlignment

        Private Sub mBox_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mBox.ValueChanged
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        ' The arrows give the box the focus, as on the real control, so that its binding writes the value.
        Private Class Spin
            Inherits NumericUpDown
            Public Overrides Sub UpButton()
                Focus() : MyBase.UpButton()
            End Sub
            Public Overrides Sub DownButton()
                Focus() : MyBase.DownButton()
            End Sub
        End Class
    End Class

    ' Steps through the items of its ValueList; Value is the shown item's value.
    Public Class ValueListUpDown
        Inherits Control
        Public Event ValueChanged As EventHandler
        Private WithEvents mBox As New ListSpin With {.Dock = DockStyle.Fill, .ReadOnly = True}
        Private mValue As Object, mSetting As Boolean

        Public Sub New()
            Controls.Add(mBox)
            Height = mBox.PreferredHeight
            ValueList.Changed = AddressOf Relist
        End Sub

        Public ReadOnly Property ValueList As New GridEXValueListItemCollection
        Public Property ImageVerticalAlignment As ImageVerticalAlignment

        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal v As Object)
                Dim changed As Boolean = Not Util.SameValue(v, mValue)
                mValue = v
                ShowIndex(ValueList.IndexOf(ValueList.Find(v)))
                If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return mBox.SelectedIndex
            End Get
            Set(ByVal i As Integer)
                If i >= 0 AndAlso i < ValueList.Count Then Value = ValueList(i).Value Else Value = Nothing
            End Set
        End Property

        Private Sub ShowIndex(ByVal i As Integer)
            mSetting = True
            mBox.SelectedIndex = i
            If i < 0 Then mBox.Text = ""
            mSetting = False
        End Sub

        Private Sub Relist()
            mSetting = True
            mBox.SelectedIndex = -1
            mBox.Items.Clear()
            For Each it As GridEXValueListItem In ValueList : mBox.Items.Add(it) : Next
            mSetting = False
            ShowIndex(ValueList.IndexOf(ValueList.Find(mValue)))
        End Sub

        Private Sub mBox_SelectedItemChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mBox.SelectedItemChanged
            If mSetting OrElse mBox.SelectedIndex < 0 Then Return
            Value = ValueList(mBox.SelectedIndex).Value
        End Sub

        Private Class ListSpin
            Inherits DomainUpDown
            Public Overrides Sub UpButton()
                Focus() : MyBase.UpButton()
            End Sub
            Public Overrides Sub DownButton()
                Focus() : MyBase.DownButton()
            End Sub
        End Class
    End Class
End Namespace
