' Shows and updates progress feedback for long operations: a shared multi-task progress window, a
' simple single-bar progress dialog, and an overlay control docked inside any container. The
' dialogs and the task list live in shared fields, so each kind supports only one instance at a
' time. Callers must call the matching Show before any Change or Hide; otherwise the shared field
' is Nothing and the call throws. MultitaskProgress keeps keyed MultitaskProgressItem records and
' raises events when items are added, changed or cleared. The overlay functions find their control
' again only by its fixed name.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Core.DBConnector
Imports Core.Login
Imports System.Windows.Forms
Imports Core.NETCore.EventsPrivate
Namespace NETCore.UserInterface

    Public Class UI

        ''' <summary>
        ''' Shared multi-task window; set by MultitaskShow and disposed by MultitaskHide.
        ''' </summary>
        Private Shared pgf As FrmProgress
        ''' <summary>
        ''' Shared simple progress dialog; set by TaskShow and disposed by TaskHide.
        ''' </summary>
        Private Shared pgfs As frmProgressSimple

        Public Enum FormProgressAction

            Show = 1
            Hide = 2
            SetValue = 3

        End Enum

        Public Enum ProgressFormResponse

            _na = -1
            _Continue = 1
            _Cancel = 2

        End Enum

        Public Enum TaskFormPosition

            CenterScreen = 1
            CenterTop = 2
            CenterBottom = 3
            LeftTop = 5
            LeftBottom = 6
            LeftMiddle = 7
            RigthTop = 8
            RightBottom = 9
            RightMiddle = 10

        End Enum

#Region "Multitask"
        ''' <summary>
        ''' Formuláø pro více úkolù
        ''' </summary>
        Private Shared mt As MultitaskProgress

        ''' <summary>
        ''' Returns the list created by the last MultitaskShow, so callers add tasks through it
        ''' after showing the window; before the first show it is Nothing.
        ''' </summary>
        Public Shared ReadOnly Property Multitask() As MultitaskProgress
            Get
                Return mt
            End Get
        End Property

        Public Shared Sub MultitaskShow(ByVal Owner As Form, ByVal AllowCancel As Boolean)

            MultitaskShow(Owner, AllowCancel, UI.TaskFormPosition.CenterScreen)

        End Sub

        ''' <summary>
        ''' Each call replaces the shared task list and window with new instances, so the form gets
        ''' the list it will display.
        ''' </summary>
        Public Shared Sub MultitaskShow(ByVal Owner As Form, ByVal AllowCancel As Boolean, ByVal Position As TaskFormPosition)

            mt = New Core.NETCore.UserInterface.MultitaskProgress
            pgf = New FrmProgress(mt, AllowCancel)
            pgf.Show(Owner)

            Select Case Position
                Case TaskFormPosition.CenterBottom

                Case TaskFormPosition.CenterScreen

                Case TaskFormPosition.CenterTop

                Case TaskFormPosition.LeftBottom

                Case TaskFormPosition.LeftMiddle

                Case TaskFormPosition.LeftTop

                Case TaskFormPosition.RigthTop

                Case TaskFormPosition.RightBottom
                    ' Puts the window's lower right corner on the working area's corner. For
                    ' example, with a working area ending at 1920×1040 and a 400×200 form, the
                    ' location is (1520, 840).
                    pgf.Location = New Point(My.Computer.Screen.WorkingArea.Right - pgf.Width, My.Computer.Screen.WorkingArea.Bottom - pgf.Height)
                Case TaskFormPosition.RightMiddle

            End Select

            ' Pumps pending window messages so the new window paints before the caller resumes its
            ' work on the UI thread.
            Application.DoEvents()

        End Sub

        Public Shared Sub MultitaskChange(ByVal Caption As String, ByVal Desc As String, _
                                        ByVal Text As String)

            pgf.SetInfo(Caption, Desc, Text)
            Application.DoEvents()

        End Sub

        ''' <summary>
        ''' Changes one task's percentage by key. The key must already have been added to Multitask,
        ''' or the collection lookup throws.
        ''' </summary>
        Public Shared Sub MultitaskChange(ByVal TaskKey As String, ByVal PercentFinished As Integer)

            mt.TaskProgressValue(TaskKey) = PercentFinished
            Application.DoEvents()

        End Sub

        ''' <summary>
        ''' Clears the list first, which raises ItemsCleared while the window still exists, and then
        ''' disposes the window.
        ''' </summary>
        Public Shared Sub MultitaskHide()

            mt.Clear()
            pgf.Dispose()

        End Sub
#End Region

#Region "Task"
        ''' <summary>
        ''' Dialog s jednou pruhem - informace o stavu procesu
        ''' </summary>
        Public Shared Sub TaskShow(ByVal Owner As Form, ByVal Caption As String, ByVal Desc As String, _
                                        ByVal Text As String)

            pgfs = New frmProgressSimple(False)
            pgfs.SetInfo(Caption, Desc)
            pgfs.Show(Owner)
            Application.DoEvents()

        End Sub
        ''' <summary>
        ''' Same as the other overload, except the caller chooses whether the dialog offers
        ''' cancelling.
        ''' </summary>
        Public Shared Sub TaskShow(ByVal Owner As Form, ByVal Caption As String, ByVal Desc As String, _
                                        ByVal Text As String, ByVal AllowCancel As Boolean)

            pgfs = New frmProgressSimple(AllowCancel)
            pgfs.SetInfo(Caption, Desc)

            pgfs.Show(Owner)
            Application.DoEvents()

        End Sub
        ''' <summary>
        ''' Cancel is passed ByRef to the dialog's SetInfo. Each message pump lets the window
        ''' repaint and handle clicks while the caller's loop keeps the UI thread busy.
        ''' </summary>
        Public Shared Sub TaskChange(ByVal Caption As String, ByVal Desc As String, _
                        ByVal Text As String, Optional ByRef Cancel As Boolean = False)

            pgfs.SetInfo(Caption, Desc, Cancel)
            Application.DoEvents()
            Application.DoEvents()

        End Sub
        Public Shared Sub TaskChange(ByRef Cancel As Boolean)

            pgfs.SetInfo(Cancel)
            Application.DoEvents()

        End Sub

        ''' <summary>
        ''' Any failure is swallowed, including TaskShow never having been called, so this can be
        ''' called unconditionally in cleanup code.
        ''' </summary>
        Public Shared Sub TaskHide()
            Try
                pgfs.Hide()
                pgfs.Dispose()
            Catch
            End Try

        End Sub
#End Region


        Public Shared Sub RaiseErr(ByVal ErrText As String, ByVal Method As System.Reflection.MethodBase, Optional ByVal ShowDialog As Boolean = True)

            ' Reporting an error must never throw itself. Without a Method the text has no method name.
            Try
                MsgBox("Chyba v : " & If(Method Is Nothing, "", Method.Name.ToString) & " : " & ErrText, MsgBoxStyle.Exclamation)
            Catch

            End Try

        End Sub


#Region "InsideProgress"

        ''' <summary>
        ''' Uses a default list-loading caption.
        ''' </summary>
        Public Shared Sub InsideProgressShow(ByVal Container As Control)
            UI.InsideProgressShow(Container, "Načítání seznamu")
        End Sub


        Public Shared Sub InsideProgressShow(ByVal Container As Control, ByVal BGLoader As NETCore.ThreadProcessing.ILocalProcess)
            UI.InsideProgressShow(Container, BGLoader, "Načítání seznamu")
        End Sub

        ''' <summary>
        ''' Creates a new overlay each call. It carries the fixed name that InsideProgressHide and
        ''' InsideProgressCustomize use to look it up.
        ''' </summary>
        Public Shared Sub InsideProgressShow(ByVal Container As Control, ByVal Text As String)

            Dim ctl As ctlContainerProgress = New ctlContainerProgress(Text)

            ctl.Name = "ctlContainerProgress"
            If Not Container.Controls.Contains(ctl) Then
                Container.Controls.Add(ctl)
            End If
            ' Filling the container and moving to the front of the z-order makes the overlay cover
            ' the container's other controls.
            ctl.Dock = DockStyle.Fill
            ctl.BringToFront()

        End Sub
        ''' <summary>
        ''' Same as the text-only overload, but the overlay also receives the background process,
        ''' and construction errors are swallowed.
        ''' </summary>
        Public Shared Sub InsideProgressShow(ByVal Container As Control, ByVal BGLoader As NETCore.ThreadProcessing.ILocalProcess, ByVal Text As String)
            Try
                Dim ctl As ctlContainerProgress = New ctlContainerProgress(Text, BGLoader)

                ctl.Name = "ctlContainerProgress"
                If Not Container.Controls.Contains(ctl) Then
                    Container.Controls.Add(ctl)
                End If
                ctl.Dock = DockStyle.Fill
                ctl.BringToFront()
            Catch

            End Try

        End Sub

        Public Shared Sub InsideProgressHide(ByVal Container As Control)

            Try
                ' The string indexer returns Nothing when no child has this name, so hiding with
                ' no overlay shown does nothing.
                Dim ctl As ctlContainerProgress = CType(Container.Controls("ctlContainerProgress"), ctlContainerProgress)
                If ctl IsNot Nothing Then
                    Container.Controls.Remove(ctl)
                    ' Removing the control alone would not free its handle, so it is disposed
                    ' after leaving the container.
                    ctl.Dispose()
                End If
            Catch ex As Exception
                ' The Events interface has no window for a message box, so the error goes to the
                ' event log instead.
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub

        Public Shared Sub InsideProgressCustomize(ByVal Container As Control, ByVal Percent As Integer)

            Try
                Dim ctl As ctlContainerProgress = CType(Container.Controls("ctlContainerProgress"), ctlContainerProgress)
                If ctl IsNot Nothing Then
                    ' Only the description label changes, for example Percent 40 gives "Zpracování
                    ' požadavku...(40%)". The value is not clamped to 0–100.
                    ctl.lblOpDescription.Text = "Zpracování požadavku...(" & Percent & "%)"
                End If
            Catch ex As Exception
                If CurrentConnection.mdCurrent.User.InterfaceType = Login.Enums.InterfaceTypes.Events Then
                    NETCore.EventsPrivate.UI.UIPrivate.AddEvent(EventsPrivate.Enums.PrivateEvent._textinfo, "Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString)
                Else
                    MsgBox("Chyba v : " & System.Reflection.MethodInfo.GetCurrentMethod().ToString & " " & ex.ToString, MsgBoxStyle.Exclamation)
                End If
            End Try

        End Sub


#End Region

    End Class

    ''' <summary>
    ''' Ordered, keyed list of tasks that reports every addition, value change and clear through
    ''' events.
    ''' </summary>
    Public Class MultitaskProgress
        ''' <summary>
        ''' Kolekce ukolu
        ''' </summary>
        Private iTasks As New Collection

        Public Event ItemsAdded(ByVal Item As MultitaskProgressItem)
        Public Event ItemChanged(ByVal Item As MultitaskProgressItem)
        Public Event ItemsCleared()

        ''' <summary>
        ''' Pocet jednotlivych polozek
        ''' </summary>
        Public Function Count() As Integer

            Return iTasks.Count
        End Function

        ''' <summary>
        ''' The index is 1-based, and a value outside 1..Count throws.
        ''' </summary>
        Default Public ReadOnly Property Task(ByVal Index As Integer) As MultitaskProgressItem
            Get
                Return CType(iTasks(Index), MultitaskProgressItem)
            End Get
        End Property

        ''' <summary>
        ''' Throws if the key was never added.
        ''' </summary>
        Default Public ReadOnly Property Task(ByVal Key As String) As MultitaskProgressItem
            Get
                Return CType(iTasks(Key), MultitaskProgressItem)
            End Get
        End Property

        Public Property TaskProgressValue(ByVal Key As String) As Integer
            Get
                Return CType(iTasks(Key), MultitaskProgressItem).Value

            End Get
            Set(ByVal value As Integer)
                ' The event is raised only after the new value is stored, so handlers reading the
                ' item see the updated percentage.
                CType(iTasks(Key), MultitaskProgressItem).Value = value
                RaiseEvent ItemChanged(CType(iTasks(Key), MultitaskProgressItem))
            End Set
        End Property

        ''' <summary>
        ''' Pridat ukol do fronty
        ''' </summary>
        ''' <param name="Key">Klic</param>
        ''' <param name="Text">Popisek v gridu</param>
        ''' <param name="Desc">Popis pro hlavni cast</param>
        Public Sub Add(ByVal Key As String, ByVal Text As String, ByVal Desc As String)
            ' A duplicate key is not added and raises no event. The user gets a localized warning
            ' box instead.
            If Not iTasks.Contains(Key) Then
                iTasks.Add(New MultitaskProgressItem(Key, Text, Desc), Key)
                RaiseEvent ItemsAdded(CType(iTasks(Key), MultitaskProgressItem))
            Else
                MsgBox(Translator.LocalizedStringByKey("<LS:2973#>"), MsgBoxStyle.Exclamation)
            End If

        End Sub

        ''' <summary>
        ''' Remove all items
        ''' </summary>
        Public Sub Clear()

            iTasks.Clear()
            ' Replaces the collection with a new instance after clearing it. ItemsCleared is
            ' raised last, so handlers see an empty list.
            iTasks = New Collection
            RaiseEvent ItemsCleared()

        End Sub

    End Class


    ''' <summary>
    ''' Record for one task. Key, Text and Desc are fixed at construction, and only the percentage
    ''' Value changes later.
    ''' </summary>
    Public Class MultitaskProgressItem
        Private iKey As String = ""
        Private iText As String = ""
        Private iDesc As String = ""
        ''' <summary>
        ''' Starts at 0 until TaskProgressValue sets it.
        ''' </summary>
        Private iValue As Integer = 0

        Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Desc As String)

            iKey = Key
            iText = Text
            iDesc = Desc

        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return iKey
            End Get
        End Property

        Public ReadOnly Property Text() As String
            Get
                Return iText
            End Get
        End Property

        Public ReadOnly Property Desc() As String
            Get
                Return iDesc
            End Get
        End Property

        Public Property Value() As Integer
            Get
                Return iValue
            End Get
            Set(ByVal value As Integer)
                iValue = Value
            End Set
        End Property
    End Class

End Namespace
