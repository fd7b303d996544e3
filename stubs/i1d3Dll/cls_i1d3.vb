' Stand-in for the i1Display3 colorimeter SDK (namespace i1d3Dll, class cls_i1d3). The meter reads
' the light of the panel stand-in (stubs/PanelSim): the "X Y Z" text file whose path is the
' environment variable PANELSIM_XYZ, by default PanelSim.xyz in the temp folder.

Namespace i1d3Dll
    Public Class cls_i1d3
        Public X As Single
        Public Y As Single
        Public Z As Single
        Public sx As Single
        Public sy As Single
        Public Lv As Single

        Private m_bIsOpen As Boolean = False

        Public ReadOnly Property IsOpen() As Boolean
            Get
                Return m_bIsOpen
            End Get
        End Property

        Private Shared Function XYZPath() As String
            Dim strPath As String = Environment.GetEnvironmentVariable("PANELSIM_XYZ")
            If String.IsNullOrEmpty(strPath) Then strPath = Path.Combine(Path.GetTempPath(), "PanelSim.xyz")
            Return strPath
        End Function

        ''' <summary>
        ''' Throws FileNotFoundException when no panel light can be seen (the file is absent).
        ''' </summary>
        Public Function Open() As Boolean
            If Not File.Exists(XYZPath()) Then
                Throw New FileNotFoundException("i1Display3 not found", XYZPath())
            End If
            m_bIsOpen = True
            Return True
        End Function

        ''' <summary>
        ''' True when an open meter was closed.
        ''' </summary>
        Public Function Close() As Boolean
            Close = m_bIsOpen
            m_bIsOpen = False
        End Function

        ''' <summary>
        ''' Takes one reading into X, Y, Z and derives sx, sy and Lv (= Y, cd/m2). False when the
        ''' meter is not open. The file is rewritten by the panel, so a reading that does not parse
        ''' is taken again.
        ''' </summary>
        Public Function Measure() As Boolean
            Dim fields() As String
            Dim nTry As Integer
            Dim fSum As Single

            If Not m_bIsOpen Then Return False
            For nTry = 1 To 10
                fields = File.ReadAllText(XYZPath()).Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                If fields.Length >= 3 Then
                    X = Single.Parse(fields(0), CultureInfo.InvariantCulture)
                    Y = Single.Parse(fields(1), CultureInfo.InvariantCulture)
                    Z = Single.Parse(fields(2), CultureInfo.InvariantCulture)
                    fSum = X + Y + Z
                    If fSum > 0 Then
                        sx = X / fSum
                        sy = Y / fSum
                    Else
                        sx = 0
                        sy = 0
                    End If
                    Lv = Y
                    Return True
                End If
                Threading.Thread.Sleep(20)
            Next
            Throw New IOException("i1Display3: no reading in " & XYZPath())
        End Function
    End Class
End Namespace
