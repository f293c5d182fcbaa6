''' <summary>
''' Keeps a list of form controls and switches all of them together between the Reading, Editing,
''' Locked and Disabled states. When a control is added, Add_Control records its enabled flag for
''' each state and stores a detached copy of how it looked at that moment. Setting the state, either
''' through the property or through SetStateOfForm, runs SetStateOfControlsOnTheForm over every
''' stored control. That method sets each control's Enabled and background colour and updates a
''' shared status label. Combo boxes are forced to the Simple style in Reading, and Editing puts
''' back the style held in the stored copy.
''' </summary>
Public Class FormControl_class
    Public Enum StateOfForm_e
        Reading = 0
        Editing = 1
        Locked = 3
        Disabled = 4
    End Enum

    ''' <summary>
    ''' Per-control entry: the live control, a copy taken when it was registered, whether its
    ''' background gets recoloured, and whether it is enabled in each of the four states.
    ''' </summary>
    Public Structure Control_Sctruc
        Dim MyControl As Object
        Dim MyOriginalControl As Object
        Dim ChangeBackColor As Boolean
        Dim EnabledReadingMode As Boolean
        Dim EnabledEditMode As Boolean
        Dim EnabledLockedMode As Boolean
        Dim EnabledDisabledMode As Boolean
    End Structure
    Private msModuleName As String = "FormControl_class"
    Private moListOfControls As List(Of Control_Sctruc)
    Private moStatusLabel As Object

    Private moStateOfForm As StateOfForm_e
    ''' <summary>
    ''' Assigning the property immediately reapplies the state to every registered control. It does
    ''' the same work as SetStateOfForm, but errors are not logged here.
    ''' </summary>
    Public Property StateOfForm As StateOfForm_e
        Get
            Return moStateOfForm
        End Get
        Set(value As StateOfForm_e)
            moStateOfForm = value
            SetStateOfControlsOnTheForm()
        End Set
    End Property

    ''' <summary>
    ''' Same effect as assigning StateOfForm, except that a failure while applying the state is
    ''' logged instead of raised.
    ''' </summary>
    Public Sub SetStateOfForm(MyState As StateOfForm_e)
        Try
            moStateOfForm = MyState
            SetStateOfControlsOnTheForm()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStateOfForm", ex.Message, Erl)

        End Try
    End Sub
    ''' <summary>
    ''' The status label is typed Object and written through late binding, so any object with Text
    ''' and ForeColor members works. The starting state is Reading, but nothing is applied to the
    ''' controls until a state is set.
    ''' </summary>
    Public Sub New(ByRef StatusLabel As Object)
        Try
            moStatusLabel = StatusLabel
            moStateOfForm = StateOfForm_e.Reading
            moListOfControls = New List(Of Control_Sctruc)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "New", ex.Message, Erl)

        End Try
    End Sub

    ''' <summary>
    ''' By default a control is enabled in Reading, Editing and Locked, disabled in Disabled, and
    ''' has its background recoloured. Registering does not restyle the control; it only picks up
    ''' the current state at the next state change.
    ''' </summary>
    Public Sub Add_Control(ByRef oControl As Object, Optional EnabledIn_ReadingMode As Boolean = True, Optional EnabledIn_EditMode As Boolean = True, Optional EnabledIn_LockedMode As Boolean = True, Optional EnabledIn_DisabledMode As Boolean = False, Optional ChangeBackColor As Boolean = True)
        Try
            Dim MyControl As New Control_Sctruc
            MyControl.MyControl = oControl
            MyControl.ChangeBackColor = ChangeBackColor
            MyControl.EnabledDisabledMode = EnabledIn_DisabledMode
            MyControl.EnabledEditMode = EnabledIn_EditMode
            MyControl.EnabledLockedMode = EnabledIn_LockedMode
            MyControl.EnabledReadingMode = EnabledIn_ReadingMode
            ' The copy is written through ByRef straight into the structure's field before Add
            ' runs. The list stores its own copy of the structure, so changes made to the local
            ' variable after Add would not reach the list.
            CopyControlToOriginal(MyControl.MyControl, MyControl.MyOriginalControl)
            moListOfControls.Add(MyControl)

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Add_Control", ex.Message, Erl)

        End Try

    End Sub


    ''' <summary>
    ''' Builds a detached control of the same type that holds the source's name, text, tag and
    ''' colours, plus the combo box style and items. Later code reads it to get back the values the
    ''' control had when it was registered.
    ''' </summary>
    Private Sub CopyControlToOriginal(ByRef ObjectToCopy As Object, ByRef ObjectToHoldAsOriginal As Object)
        Try
            ObjectToHoldAsOriginal = New Object
            ' Only these five types get a real control instance. The property copies below are
            ' late-bound and need the new object to have those members.
            Select Case ObjectToCopy.GetType.ToString
                Case "System.Windows.Forms.ComboBox"
                    ObjectToHoldAsOriginal = New System.Windows.Forms.ComboBox()
                Case "System.Windows.Forms.TextBox"
                    ObjectToHoldAsOriginal = New TextBox()
                Case "System.Windows.Forms.ToolStripButton"
                    ObjectToHoldAsOriginal = New ToolStripButton()
                Case "System.Windows.Forms.ListView"
                    ObjectToHoldAsOriginal = New ListView()
                Case "System.Windows.Forms.Label"
                    ObjectToHoldAsOriginal = New Label()

            End Select
            ObjectToHoldAsOriginal.Name = ObjectToCopy.Name
            ObjectToHoldAsOriginal.Text = ObjectToCopy.Text
            ObjectToHoldAsOriginal.Tag = ObjectToCopy.Tag
            ObjectToHoldAsOriginal.BackColor = ObjectToCopy.BackColor
            ObjectToHoldAsOriginal.ForeColor = ObjectToCopy.ForeColor

            If TypeName(ObjectToCopy) = "ComboBox" Then
                ObjectToHoldAsOriginal.DropDownStyle = ObjectToCopy.DropDownStyle
                ObjectToHoldAsOriginal.Items.Clear()
                ' The items are added one by one to the copy's own collection, so later changes to
                ' the live combo box's items do not change the copy's item list.
                For Each MyObject In ObjectToCopy.Items
                    ObjectToHoldAsOriginal.Items.Add(MyObject)
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "CopyControlToOriginal", ex.Message, Erl)

        End Try
    End Sub

    ''' <summary>
    ''' Applies moStateOfForm to every registered control. The state decides the status label's text
    ''' and colour, which per-state flag sets Enabled, and which background colour is used when
    ''' ChangeBackColor is set.
    ''' </summary>
    Private Sub SetStateOfControlsOnTheForm()
        Try
            ' The label is only written inside this loop, so if no controls are registered, a
            ' state change leaves the label untouched.
            For Each MyControl In moListOfControls
                Select Case moStateOfForm
                    Case StateOfForm_e.Disabled
                        moStatusLabel.Text = "Disabled Mode"
                        moStatusLabel.forecolor = Color.Gray
                        MyControl.MyControl.Enabled = MyControl.EnabledDisabledMode
                        If MyControl.ChangeBackColor Then
                            MyControl.MyControl.BackColor = Color.LightGray
                        End If
                    Case StateOfForm_e.Editing
                        moStatusLabel.Text = "Editing Mode"
                        moStatusLabel.forecolor = Color.Black
                        MyControl.MyControl.Enabled = MyControl.EnabledEditMode
                        If MyControl.ChangeBackColor Then

                            MyControl.MyControl.BackColor = SystemColors.Window
                        End If
                        ' Puts back the style captured at registration and undoes the Simple style
                        ' forced in Reading. For example, a combo box registered as DropDownList
                        ' shows as Simple in Reading and returns to DropDownList here.
                        If TypeName(MyControl.MyControl) = "ComboBox" Then

                            MyControl.MyControl.DropDownStyle = MyControl.MyOriginalControl.DropDownStyle

                        End If
                    ' Locked and Disabled do not touch DropDownStyle, so a combo box coming from
                    ' Reading keeps the Simple style.
                    Case StateOfForm_e.Locked
                        moStatusLabel.Text = "Locked Mode"
                        moStatusLabel.forecolor = Color.Red
                        MyControl.MyControl.Enabled = MyControl.EnabledLockedMode
                        If MyControl.ChangeBackColor Then

                            MyControl.MyControl.BackColor = Color.LightPink
                        End If
                    Case StateOfForm_e.Reading
                        moStatusLabel.Text = "Reading Mode"
                        moStatusLabel.forecolor = Color.DarkOrange
                        MyControl.MyControl.Enabled = MyControl.EnabledReadingMode

                        If MyControl.ChangeBackColor Then

                            MyControl.MyControl.BackColor = Color.LightYellow
                        End If
                        If TypeName(MyControl.MyControl) = "ComboBox" Then

                            MyControl.MyControl.DropDownStyle = ComboBoxStyle.Simple

                        End If
                End Select
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStateOfControlsOnTheForm", ex.Message, Erl)

        End Try


    End Sub

End Class
