' Holds the screen saver's user settings (which input events are enabled, three display flags and
' a change interval) and stores them as XML in the user's application data folder. LoadOptions
' reads the file into a temporary instance through XmlSerializer and copies each value onto the
' current object. SaveOptions writes the current object back out. XmlSerializer writes only public
' read/write properties, so the private fields, including the file path, are not stored in the
' file. Callers create an instance and call LoadOptions before reading the properties.
Imports System
Imports Microsoft.VisualBasic
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO



<Serializable()> Public Class Options

    ''' <summary>
    ''' These initial values are the defaults for a new instance and for a recreated settings file:
    ''' ChangeInterval 10, with every input and display flag on.
    ''' </summary>
    Private m_KeyPressed As Boolean = True
    Private m_MouseMoved As Boolean = True
    Private m_SingleClick As Boolean = True
    Private m_DoubleClick As Boolean = True
    Private m_DisplayFullScreen As Boolean = True
    Private m_DisplayRandomOrder As Boolean = True
    Private m_DisplayRandomLocation As Boolean = True
    Private m_ChangeInterval As Int32 = 10
    Private m_UpdateInterval1 As Boolean = True
    Private m_UpdateInterval2 As Boolean = False
    Private m_UpdateInterval3 As Boolean = False
    Private m_UpdateInterval4 As Boolean = False
    Private m_UpdateInterval5 As Boolean = False
    ''' <summary>
    ''' The path is rebuilt per instance under the current user's application data folder, and as a
    ''' non-public field it is never written to the XML.
    ''' </summary>
    Dim OptionsPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "TormeMex.opt")

    'Constuctor.
    Public Sub New()
    End Sub

    'Properties
    Public Property KeyPressed() As Boolean
        Get
            KeyPressed = m_KeyPressed
        End Get
        Set(ByVal Value As Boolean)
            m_KeyPressed = Value
        End Set
    End Property

    Public Property MouseMoved() As Boolean
        Get
            MouseMoved = m_MouseMoved
        End Get
        Set(ByVal Value As Boolean)
            m_MouseMoved = Value
        End Set
    End Property

    Public Property SingleClick() As Boolean
        Get
            SingleClick = m_SingleClick
        End Get
        Set(ByVal Value As Boolean)
            m_SingleClick = Value
        End Set
    End Property

    Public Property DoubleClick() As Boolean
        Get
            DoubleClick = m_DoubleClick
        End Get
        Set(ByVal Value As Boolean)
            m_DoubleClick = Value
        End Set
    End Property

    Public Property DisplayFullScreen() As Boolean
        Get
            DisplayFullScreen = m_DisplayFullScreen
        End Get
        Set(ByVal Value As Boolean)
            m_DisplayFullScreen = Value
        End Set
    End Property

    Public Property DisplayRandomOrder() As Boolean
        Get
            DisplayRandomOrder = m_DisplayRandomOrder
        End Get
        Set(ByVal Value As Boolean)
            m_DisplayRandomOrder = Value
        End Set
    End Property

    Public Property DisplayRandomLocation() As Boolean
        Get
            DisplayRandomLocation = m_DisplayRandomLocation
        End Get
        Set(ByVal Value As Boolean)
            m_DisplayRandomLocation = Value
        End Set
    End Property

    Public Property ChangeInterval() As Int32
        Get
            ChangeInterval = m_ChangeInterval
        End Get
        Set(ByVal Value As Int32)
            m_ChangeInterval = Value
        End Set
    End Property

    'Other Methods
    Public Function IsOptionFileExisting() As Boolean
        ' This checks only that the file exists, not that it is readable; LoadOptions handles
        ' unreadable content.
        Return New FileInfo(OptionsPath).Exists
    End Function

    Public Sub LoadOptions()
        ' A fresh instance supplies the defaults, so when the file is unreadable, both the
        ' rewritten file and the values copied below are those defaults.
        Dim Options As New Options

        If Options.IsOptionFileExisting() Then
            Dim xs As New XmlSerializer(GetType(Options))
            Dim FIO As New StreamReader(OptionsPath)
            Dim xtr As New XmlTextReader(FIO)
            Try
                ' CanDeserialize checks that the reader is positioned on the root element expected
                ' for Options. A file with some other root element is replaced with defaults
                ' instead of raising an error.
                If xs.CanDeserialize(xtr) Then
                    Options = CType(xs.Deserialize(xtr), Options)
                Else
                    ' The reader is closed first so that the StreamWriter in SaveOptions can open
                    ' the same file for writing.
                    FIO.Close()
                    Options.SaveOptions()
                End If
            Catch ex As Exception When TypeOf ex Is XmlException OrElse TypeOf ex Is InvalidOperationException
                ' Malformed XML or a serializer failure lands here and likewise resets the file to
                ' defaults.
                FIO.Close()
                Options.SaveOptions()
            End Try
            xtr.Close()
            FIO.Close()

            ' Values are copied one at a time because Me cannot be replaced by the loaded object,
            ' so a new setting must also be added here or it will never load. When no file exists
            ' this block is skipped and the object keeps its current values.
            Me.KeyPressed = Options.KeyPressed
            Me.MouseMoved = Options.MouseMoved
            Me.SingleClick = Options.SingleClick
            Me.DoubleClick = Options.DoubleClick
            Me.DisplayFullScreen = Options.DisplayFullScreen
            Me.DisplayRandomOrder = Options.DisplayRandomOrder
            Me.DisplayRandomLocation = Options.DisplayRandomLocation
            Me.ChangeInterval = Options.ChangeInterval
        End If

    End Sub

    Public Sub SaveOptions()
        ' StreamWriter creates the file on the first save and overwrites it afterwards.
        Dim FIO As New StreamWriter(OptionsPath)
        Dim xs As New XmlSerializer(Me.GetType())
        xs.Serialize(FIO, Me)
        FIO.Close()
    End Sub

End Class
