' Stand-in for Infragistics.Win.UltraWinDock (outside code): UltraDockManager docks the controls it is
' given (DockControls) in panes along the sides of its host control; panes can be closed and shown
' again, and the layout (which panes are closed, their sizes) is saved to and loaded from XML.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinDock

    Public Enum DockedLocation
        DockedLeft = 0
        DockedRight
        DockedTop
        DockedBottom
        Floating
    End Enum

    Public Enum ChildPaneStyle
        [Default] = 0
        TabGroup
        VerticalSplit
        HorizontalSplit
    End Enum

    ''' <summary>A pane that shows one control.</summary>
    Public Class DockableControlPane
        Private mClosed As Boolean
        Friend Area As DockAreaPane
        Friend Host As Panel

        Public Sub New(ByVal control As Control)
            Me.Control = control
            Text = If(control Is Nothing, String.Empty, If(String.IsNullOrEmpty(control.Text), control.Name, control.Text))
            Key = If(control Is Nothing, Nothing, control.Name)
        End Sub

        Public ReadOnly Property Control As Control
        Public Property Key As String
        Public Property Text As String
        Public Property Tag As Object

        ''' <summary>The position of this pane in the manager's ControlPanes.</summary>
        Public ReadOnly Property Index As Integer
            Get
                If Area Is Nothing OrElse Area.Manager Is Nothing Then Return -1
                Return Area.Manager.ControlPanes.IndexOf(Me)
            End Get
        End Property

        Public ReadOnly Property Closed As Boolean
            Get
                Return mClosed
            End Get
        End Property

        Public Sub Close()
            SetClosed(True)
        End Sub

        Public Sub Show()
            SetClosed(False)
        End Sub

        Friend Sub SetClosed(ByVal value As Boolean)
            If mClosed = value Then Return
            mClosed = value
            If Control IsNot Nothing Then Control.Visible = Not value
            If Area IsNot Nothing Then Area.UpdateVisibility()
            If Area IsNot Nothing AndAlso Area.Manager IsNot Nothing Then Area.Manager.OnPropertyChanged("Closed")
        End Sub
    End Class

    ''' <summary>The panes of one dock area, by index (or key).</summary>
    Public Class DockablePanesCollection
        Inherits System.Collections.ObjectModel.Collection(Of DockableControlPane)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As DockableControlPane
            Get
                For Each p As DockableControlPane In Me
                    If String.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase) Then Return p
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As DockableControlPane
            Get
                Return MyBase.Item(index)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return Me.Any(Function(p) String.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    ''' <summary>One docked area along a side of the host: a panel with a splitter, holding its panes.</summary>
    Public Class DockAreaPane
        Friend Manager As UltraDockManager
        Friend Panel As Panel
        Friend Splitter As Splitter

        Public Sub New(ByVal location As DockedLocation)
            DockedLocation = location
        End Sub

        Public ReadOnly Property DockedLocation As DockedLocation
        Public ReadOnly Property Panes As New DockablePanesCollection()
        Public Property Key As String
        Public Property Text As String
        ''' <summary>
        ''' Stored only: the panes of an area are always stacked side by side here, unlike
        ''' Infragistics, where TabGroup shows them as tabs and the split styles choose the
        ''' direction.
        ''' </summary>
        Public Property ChildPaneStyle As ChildPaneStyle

        Public Property Size As Size
            Get
                Return If(Panel Is Nothing, Size.Empty, Panel.Size)
            End Get
            Set(ByVal value As Size)
                If Panel IsNot Nothing Then Panel.Size = value
            End Set
        End Property

        Public ReadOnly Property Closed As Boolean
            Get
                Return Panes.All(Function(p) p.Closed)
            End Get
        End Property

        Friend Sub UpdateVisibility()
            Dim show As Boolean = Not Closed
            If Panel IsNot Nothing Then Panel.Visible = show
            If Splitter IsNot Nothing Then Splitter.Visible = show
        End Sub
    End Class

    Public Class DockAreasCollection
        Inherits System.Collections.ObjectModel.Collection(Of DockAreaPane)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As DockAreaPane
            Get
                For Each a As DockAreaPane In Me
                    If String.Equals(a.Key, key, StringComparison.OrdinalIgnoreCase) Then Return a
                Next
                Throw New ArgumentException("Key not found: " & key, NameOf(key))
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As DockAreaPane
            Get
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    Public Class ControlPanesCollection
        Inherits System.Collections.ObjectModel.Collection(Of DockableControlPane)

        Default Public Overloads ReadOnly Property Item(ByVal control As Control) As DockableControlPane
            Get
                Return Me.FirstOrDefault(Function(p) p.Control Is control)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As DockableControlPane
            Get
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    ''' <summary>Docks controls in panes along the sides of its host control.</summary>
    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mAreas As New DockAreasCollection()
        Private ReadOnly mPanes As New ControlPanesCollection()

        Public Event PropertyChanged As PropertyChangedEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property HostControl As ContainerControl
        Public Property WindowStyle As Integer
        ''' <summary>
        ''' Stored only: the panes here have no caption and no close button, so only code can close
        ''' or show a pane, unlike Infragistics, where this setting decides whether the user gets a
        ''' close button.
        ''' </summary>
        Public Property ShowCloseButton As Boolean = True
        Public Property UseAppStyling As Boolean = True

        Public ReadOnly Property DockAreas As DockAreasCollection
            Get
                Return mAreas
            End Get
        End Property

        Public ReadOnly Property ControlPanes As ControlPanesCollection
            Get
                Return mPanes
            End Get
        End Property

        Friend Sub OnPropertyChanged(ByVal name As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

        ''' <summary>Docks the controls together in a new area on one side of the host.</summary>
        Public Function DockControls(ByVal controls As Control(), ByVal location As DockedLocation) As DockAreaPane
            Dim area As New DockAreaPane(location)
            area.Manager = Me
            Dim panel As New Panel()
            Dim splitter As New Splitter()
            Select Case location
                Case DockedLocation.DockedRight
                    panel.Dock = DockStyle.Right
                Case DockedLocation.DockedTop
                    panel.Dock = DockStyle.Top
                Case DockedLocation.DockedBottom
                    panel.Dock = DockStyle.Bottom
                ' Floating also lands here, on the left side, unlike Infragistics, which puts
                ' floating panes in a window of their own.
                Case Else
                    panel.Dock = DockStyle.Left
            End Select
            splitter.Dock = panel.Dock
            Dim vertical As Boolean = panel.Dock = DockStyle.Left OrElse panel.Dock = DockStyle.Right
            Dim extent As Integer = 200
            For Each c As Control In controls
                extent = Math.Max(extent, If(vertical, c.Width, c.Height))
            Next
            If vertical Then panel.Width = extent Else panel.Height = extent
            ' Each pane gets an equal share, stacked along the area.
            For i As Integer = controls.Length - 1 To 0 Step -1
                Dim c As Control = controls(i)
                If c.Parent IsNot Nothing Then c.Parent.Controls.Remove(c)
                c.Dock = If(i = controls.Length - 1, DockStyle.Fill, If(vertical, DockStyle.Top, DockStyle.Left))
                If c.Dock <> DockStyle.Fill Then
                    If vertical Then c.Height = Math.Max(60, panel.Height \ controls.Length) Else c.Width = Math.Max(60, panel.Width \ controls.Length)
                End If
                panel.Controls.Add(c)
            Next
            For Each c As Control In controls
                Dim pane As DockableControlPane = New DockableControlPane(c) With {.Area = area}
                area.Panes.Add(pane)
                mPanes.Add(pane)
            Next
            area.Panel = panel
            area.Splitter = splitter
            If HostControl IsNot Nothing Then
                HostControl.Controls.Add(splitter)
                HostControl.Controls.Add(panel)
            End If
            mAreas.Add(area)
            OnPropertyChanged("DockAreas")
            Return area
        End Function

        ''' <summary>Writes which panes are closed and the area sizes as XML.</summary>
        Public Sub SaveAsXML(ByVal stream As IO.Stream)
            ' Writes its own small XML that holds only the closed states and area sizes.
            ' Infragistics also saves where each pane is docked, and LoadFromXML here moves no
            ' pane.
            Dim doc As New XDocument(New XElement("DockLayout",
                mAreas.Select(Function(a, i) New XElement("Area",
                    New XAttribute("index", i),
                    New XAttribute("width", a.Size.Width),
                    New XAttribute("height", a.Size.Height),
                    a.Panes.Select(Function(p) New XElement("Pane",
                        New XAttribute("key", If(p.Key, "")),
                        New XAttribute("closed", p.Closed)))))))
            doc.Save(stream)
        End Sub

        Public Sub SaveAsXML(ByVal fileName As String)
            Using fs As New IO.FileStream(fileName, IO.FileMode.Create)
                SaveAsXML(fs)
            End Using
        End Sub

        ''' <summary>Applies a layout written by SaveAsXML (areas and panes that no longer exist are skipped).</summary>
        Public Sub LoadFromXML(ByVal stream As IO.Stream)
            Dim doc As XDocument = XDocument.Load(stream)
            For Each ax As XElement In doc.Root.Elements("Area")
                Dim i As Integer = CInt(ax.Attribute("index").Value)
                If i < 0 OrElse i >= mAreas.Count Then Continue For
                Dim a As DockAreaPane = mAreas(i)
                a.Size = New Size(CInt(ax.Attribute("width").Value), CInt(ax.Attribute("height").Value))
                For Each px As XElement In ax.Elements("Pane")
                    Dim key As String = px.Attribute("key").Value
                    If a.Panes.Exists(key) Then a.Panes(key).SetClosed(Boolean.Parse(px.Attribute("closed").Value))
                Next
            Next
            OnPropertyChanged("Layout")
        End Sub

        Public Sub LoadFromXML(ByVal fileName As String)
            Using fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
                LoadFromXML(fs)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each a As DockAreaPane In mAreas
                a.UpdateVisibility()
            Next
        End Sub
    End Class

End Namespace
