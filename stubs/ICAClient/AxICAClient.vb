' Stand-in for the ICA client's embedded control (AxWFICALib) and its type library (WFICALib), which
' can't be had here. It holds only the members DaltaTo calls. The published applications of a server
' are read from <folder>\<server>.txt, one name per line, where the ICA_FARMS environment variable
' names the folder; Connect prints the session it would open instead of opening it.

Namespace WFICALib
    Public Enum ICAColorDepth
        Color16 = 1
        Color256 = 2
        Color64K = 4
        Color16M = 8
    End Enum
End Namespace

Namespace AxWFICALib
    Public Class AxICAClient
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly props As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly enumerations As New List(Of String())

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property ClientName As String = ""
        Public Property Launch As Boolean
        Public Property Address As String = ""
        Public Property InitialProgram As String = ""
        Public Property Username As String = ""
        Public Property Domain As String = ""
        Public Property BrowserProtocol As String = ""
        Public Property TCPBrowserAddress As String = ""
        Public Property LocTCPBrowserAddress As String = ""
        Public Property HttpBrowserAddress As String = ""
        Public Property LocHTTPBrowserAddress As String = ""
        Public Property CPMAllowed As Boolean = True
        Public Property CDMAllowed As Boolean = True
        Public Property ClientAudio As Boolean = True
        Public Property KeyboardTimer As Integer
        Public Property MouseTimer As Integer
        Public Property DesiredVRes As Integer
        Public Property TWIMode As Boolean
        Public Property DesiredColor As WFICALib.ICAColorDepth = WFICALib.ICAColorDepth.Color16M

        ' The size last given wins: a resolution or a screen percent.
        Private hRes As Integer
        Private percent As Integer

        Public Property DesiredHRes As Integer
            Get
                Return hRes
            End Get
            Set(ByVal value As Integer)
                hRes = value
                percent = 0
            End Set
        End Property

        Public Property ScreenPercent As Integer
            Get
                Return percent
            End Get
            Set(ByVal value As Integer)
                percent = value
            End Set
        End Property

        Public ReadOnly Property Version As String
            Get
                Return GetType(AxICAClient).Assembly.GetName().Version.ToString(2)
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub SetProp(ByVal name As String, ByVal value As String)
            props(name) = value
        End Sub

        ' The browser address that BrowserProtocol picks.
        Private Function BrowserAddress() As String
            Return If(BrowserProtocol = "HTTPonTCP", HttpBrowserAddress, TCPBrowserAddress)
        End Function

        ' Reads the farm file of the server that the current browser address names; a missing file
        ' throws, as an unreachable browser does. Returns the handle of the enumeration.
        Public Function EnumerateApplications() As Integer
            Dim server As String = BrowserAddress().Split(":"c)(0)
            Dim farm As String = Path.Combine(Environment.GetEnvironmentVariable("ICA_FARMS"), server & ".txt")
            If Not File.Exists(farm) Then Throw New IOException("No browser answers at " & BrowserAddress())
            enumerations.Add(Array.FindAll(File.ReadAllLines(farm), Function(l) l.Trim() <> ""))
            Return enumerations.Count - 1
        End Function

        Public Function GetEnumNameCount(ByVal hEnum As Integer) As Integer
            Return enumerations(hEnum).Length
        End Function

        Public Function GetEnumNameByIndex(ByVal hEnum As Integer, ByVal index As Integer) As String
            If index >= enumerations(hEnum).Length Then Return ""
            Return enumerations(hEnum)(index).Trim()
        End Function

        Public Sub Connect()
            Dim size As String
            If TWIMode Then
                size = "seamless"
            ElseIf ScreenPercent > 0 Then
                size = ScreenPercent & "%"
            Else
                size = DesiredHRes & "x" & DesiredVRes
            End If
            Console.WriteLine("ICA session: Address=" & Address & " InitialProgram=" & InitialProgram &
                " User=" & Username & " Domain=" & Domain & " Size=" & size & " Color=" & DesiredColor.ToString() &
                " Browser=" & BrowserProtocol & " " & BrowserAddress() & " Printers=" & CPMAllowed & " Drives=" & CDMAllowed &
                " Audio=" & ClientAudio & " Password=" & If(props.ContainsKey("Password"), "set", "none"))
        End Sub
    End Class
End Namespace
