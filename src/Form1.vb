Imports System.Xml.Serialization
Imports System.IO

Public Class Form1


    Public KeyManager As KeyManager


    ' Holds the index of the key that is currently displayed in the user interface
    Private _currentKeyIndex As Integer

    ' Current Key property
    Public ReadOnly Property CurrentKey() As Key
        Get
            ' CurrentKeyindex is 1-based and Items is 0-based, so index 1 reads Items(0).
            Return CType(Me.KeyManager.Items.Item(Me.CurrentKeyindex - 1), Key)
        End Get
    End Property

    ' Key Index Property
    Public Property CurrentKeyindex() As Integer
        Get
            ' Return holding variable
            Return _currentKeyIndex
        End Get

        Set(ByVal Value As Integer)

            ' Store the index before loading, because CurrentKey reads _currentKeyIndex. Setting
            ' the index overwrites the text boxes, so callers must copy edits back with
            ' UpdateCurrentKey first or they are lost.
            _currentKeyIndex = Value

            ' Load the key
            PopulateFormFromKey(CurrentKey)

            ' Refresh display
            KeyNumLabel1.Text = _currentKeyIndex & " Av " & KeyManager.Items.Count

        End Set
    End Property

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        ' Create a new key
        Dim newKey As New Key

        ' Populate it from the form
        populateKeyFromForm(newKey)

        ' Save it
        ' The key takes the place of the one shown and the whole list is written, so the file
        ' stays a list that the next start reads and the key is kept when the list is saved on close.
        KeyManager.Items(CurrentKeyindex - 1) = newKey
        savechanges()

        ' Inform the user
        MsgBox("Lisensen er lagret til " & DataFilename)

    End Sub

    ' The filename to save our data to
    Public ReadOnly Property DataFilename() As String
        Get
            ' Get the current directory where this program is running
            Dim path As String = Environment.CurrentDirectory

            ' Return the full path
            Return path & "\Keys.xml"
        End Get
    End Property

    Public Sub populateKeyFromForm(ByVal key As Key)
        key.ProgramName = ProgramTextBox.Text
        key.VersionNumber = VersionNumTextBox.Text
        key.LicenceNumber = LicenceNumTextBox.Text
        key.ActivatingDate = DateActivTextBox.Text
        key.ProductKey = ProductKeyTextBox.Text
    End Sub

    Private Sub LoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Read in key from disk
        Dim loadedKey As Key = CType(SerializableData.Load(DataFilename, GetType(Key)), Key)
        PopulateFormFromKey(loadedKey)

    End Sub

    Public Sub PopulateFormFromKey(ByVal key As Key)
        ProgramTextBox.Text = key.ProgramName
        VersionNumTextBox.Text = key.VersionNumber
        LicenceNumTextBox.Text = key.LicenceNumber
        DateActivTextBox.Text = key.ActivatingDate
        ProductKeyTextBox.Text = key.ProductKey
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load the key list from disk
        KeyManager = CType(SerializableData.Load(DataFilename, GetType(KeyManager)), KeyManager)

        ' If the key list is empty, add a key
        If KeyManager.Items.Count = 0 Then
            ' Guarantees index 1 exists before it is set below.
            KeyManager.AddKey()
        End If

        ' Set the index to the first record
        CurrentKeyindex = 1

    End Sub

    ''' <summary>
    ''' Copy the displayed record into the list before saving, otherwise edits to it since the last
    ''' move would not reach the file.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)

        ' Populate current key from form 
        UpdateCurrentKey()

        ' Save changes
        savechanges()

    End Sub

    Public Sub savechanges()
        KeyManager.Save(DataFilename)
    End Sub


    Public Sub UpdateCurrentKey()
        ' Populate current key from form 
        populateKeyFromForm(CurrentKey)
    End Sub

    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click
        MoveNext()
    End Sub
    Public Sub MoveNext()
        ' Compute the next key number wrapping around
        ' to the beginning if required
        Dim keynumber As Integer
        keynumber = CurrentKeyindex + 1

        ' This wraps around to the first key. With 3 keys, index 3 gives 4, which wraps to 1.
        If keynumber > KeyManager.Items.Count Then
            keynumber = 1
        End If

        ' Update current key with changes
        UpdateCurrentKey()

        ' Update the current index
        CurrentKeyindex = keynumber
    End Sub

    Private Sub NewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewButton.Click
        AddNewKey()
    End Sub

    Public Function AddNewKey() As Key
        ' Update current key from form
        UpdateCurrentKey()

        ' Add new key
        Dim newKey As Key = KeyManager.AddKey

        ' Move to new key
        CurrentKeyindex = KeyManager.Items.Count

        ' The new key is appended, so its 1-based index equals the count.
        Return newKey
    End Function

    Private Sub BackButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackButton.Click
        MovePrevious()
    End Sub

    Public Sub MovePrevious()
        ' Compute the previous key number wrapping around
        ' to the end if required
        Dim keynum As Integer
        keynum = CurrentKeyindex - 1

        ' This wraps around to the last key. With 3 keys, index 1 gives 0, which becomes 3.
        If keynum = 0 Then
            keynum = KeyManager.Items.Count
        End If

        ' Update current key with changes
        UpdateCurrentKey()

        ' Update the current index
        CurrentKeyindex = keynum
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click

        ' Prompt the user to confirm
        If MsgBox("Er du sikker på at du vil slette denne lisensen?", vbYesNo + vbQuestion) = vbYes Then
            DeleteKey(CurrentKeyindex)
        End If

    End Sub

    Public Sub DeleteKey(ByVal index As Integer)
        ' Remove the current key
        KeyManager.Items.RemoveAt(index - 1)

        ' The list must never be empty, because CurrentKey always reads Items(index - 1). A count
        ' of 0 here means index was 1, so 1 stays valid once the blank key is added.
        If (KeyManager.Items.Count = 0) Then

            ' Add a new blank key
            KeyManager.AddKey()

        Else

            ' Ensure there is something to display
            If index > KeyManager.Items.Count Then
                ' Deleting the last record moves to the new last one. With 3 keys, deleting 3
                ' leaves index 2.
                index = KeyManager.Items.Count
            End If

        End If

        ' Refresh
        CurrentKeyindex = index
    End Sub

    Private Sub CancelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton1.Click


        If MsgBox("Er du sikker på at du vil avslutte?", vbYesNo + vbQuestion) = vbYes Then
            Me.Close()
        End If

    End Sub
End Class

Public Class KeyManager
    Inherits SerializableData

    ' This class manages our data

    ' The list of key objects
    <XmlIgnore()> _
    Public Items As New ArrayList

    ' Adds a key
    Public Function AddKey() As Key

        ' Create new objects
        Dim newkey As New Key

        ' Add to list
        Items.Add(newkey)

        ' Return reference to new key
        Return newkey
    End Function

    ' Gets or sets the keys as an array
    Public Property Keys() As Key()
        Get
            ' Return the keys as an array
            Dim KeyArray(Items.Count - 1) As Key
            ' With Count 0 the array bound is -1, which gives an empty array, not Nothing.
            Items.CopyTo(KeyArray)
            Return KeyArray
        End Get

        Set(ByVal Value As Key())
            ' Clear items list
            Items.Clear()

            ' Make sure that data is passed
            If Not Value Is Nothing Then

                ' Add the supplied array
                Dim keyItem As Key
                ' Items is XmlIgnore'd, so the file is written and read through this array.
                ' Nothing leaves the list empty.
                For Each keyItem In Value
                    Items.Add(keyItem)
                Next
            End If
        End Set
    End Property

End Class
