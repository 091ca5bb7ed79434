''' <summary>
''' Stand-in for the Windows Firewall's policy object (HNetCfg.FwPolicy2, INetFwPolicy2): its rules
''' are kept in a file, one a line, that outlives the program. The file is
''' %APPDATA%\FirewallStandIn\rules.txt (under Mono ~/.config/FirewallStandIn/rules.txt), or the
''' file named by the environment variable FWSTANDIN_STORE.
''' With FWSTANDIN_REFUSE set (to anything but 0) every change is refused with access denied, as the
''' real firewall refuses a user who is not an administrator.
''' </summary>
<ProgId("HNetCfg.FwPolicy2")>
Public Class FwPolicy2

    Public ReadOnly Property Rules() As FwRules
        Get
            Return New FwRules
        End Get
    End Property

End Class

''' <summary>
''' A rule (HNetCfg.FWRule, INetFwRule): what FirewallService sets, and the direction. Setters check
''' their values as the real one does; Rules.Add checks the rule as a whole.
''' </summary>
<ProgId("HNetCfg.FWRule")>
Public Class FwRule

    Public Const NET_FW_ACTION_BLOCK As Integer = 0
    Public Const NET_FW_ACTION_ALLOW As Integer = 1
    Public Const NET_FW_RULE_DIR_IN As Integer = 1
    Public Const NET_FW_RULE_DIR_OUT As Integer = 2
    Public Const NET_FW_PROFILE2_ALL As Integer = &H7FFFFFFF

    Private m_Action As Integer = NET_FW_ACTION_ALLOW
    Private m_Profiles As Integer = NET_FW_PROFILE2_ALL
    Private m_Direction As Integer = NET_FW_RULE_DIR_IN

    Public Property Name() As String = ""
    Public Property Description() As String = ""
    Public Property ApplicationName() As String = ""
    Public Property Enabled() As Boolean

    Public Property Action() As Integer
        Get
            Return m_Action
        End Get
        Set(ByVal Value As Integer)
            If Value <> NET_FW_ACTION_BLOCK AndAlso Value <> NET_FW_ACTION_ALLOW Then FwRules.Refuse(FwRules.E_INVALIDARG, "Action")
            m_Action = Value
        End Set
    End Property

    ''' <summary>Domain 1, private 2, public 4, or all (&amp;H7FFFFFFF).</summary>
    Public Property Profiles() As Integer
        Get
            Return m_Profiles
        End Get
        Set(ByVal Value As Integer)
            If Value <> NET_FW_PROFILE2_ALL AndAlso (Value < 1 OrElse Value > 7) Then FwRules.Refuse(FwRules.E_INVALIDARG, "Profiles")
            m_Profiles = Value
        End Set
    End Property

    Public Property Direction() As Integer
        Get
            Return m_Direction
        End Get
        Set(ByVal Value As Integer)
            If Value <> NET_FW_RULE_DIR_IN AndAlso Value <> NET_FW_RULE_DIR_OUT Then FwRules.Refuse(FwRules.E_INVALIDARG, "Direction")
            m_Direction = Value
        End Set
    End Property

    Friend Function ToLine() As String
        Return String.Join(vbTab, New String() {Clean(Name), Clean(ApplicationName), CStr(Action), CStr(Profiles),
                                                CStr(Direction), If(Enabled, "1", "0"), Clean(Description)})
    End Function

    Friend Shared Function FromLine(ByVal Line As String) As FwRule
        Dim f() As String = Line.Split(ControlChars.Tab)
        If Line.StartsWith("#") OrElse f.Length < 7 Then Return Nothing
        Dim r As New FwRule
        r.Name = f(0)
        r.ApplicationName = f(1)
        r.m_Action = CInt(Val(f(2)))
        r.m_Profiles = CInt(Val(f(3)))
        r.m_Direction = CInt(Val(f(4)))
        r.Enabled = (f(5) = "1")
        r.Description = f(6)
        Return r
    End Function

    Private Shared Function Clean(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace(ControlChars.Tab, " "c).Replace(ControlChars.Cr, " "c).Replace(ControlChars.Lf, " "c)
    End Function

End Class

''' <summary>
''' The rules (INetFwRules), read from and written to the store on every call. A rule with the
''' name and application of one already kept replaces it.
''' </summary>
Public Class FwRules
    Implements IEnumerable

    Friend Const E_ACCESSDENIED As Integer = &H80070005
    Friend Const E_INVALIDARG As Integer = &H80070057
    Friend Const E_FILENOTFOUND As Integer = &H80070002

    Public Shared ReadOnly Property StorePath() As String
        Get
            Dim p As String = Environment.GetEnvironmentVariable("FWSTANDIN_STORE")
            If String.IsNullOrEmpty(p) Then
                p = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "FirewallStandIn", "rules.txt")
            End If
            Return p
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return Leer().Count
        End Get
    End Property

    Public Function Item(ByVal Name As String) As FwRule
        For Each r As FwRule In Leer()
            If String.Compare(r.Name, Name, True) = 0 Then Return r
        Next
        Refuse(E_FILENOTFOUND, "no rule named " & Name)
        Return Nothing
    End Function

    Public Sub Add(ByVal Rule As FwRule)
        If Rule Is Nothing Then Refuse(E_INVALIDARG, "no rule")
        CheckRefusal()
        If String.IsNullOrEmpty(Rule.Name) OrElse Rule.Name.Trim.Length = 0 Then Refuse(E_INVALIDARG, "the rule has no name")
        If Not String.IsNullOrEmpty(Rule.ApplicationName) AndAlso
           (Not Path.IsPathRooted(Rule.ApplicationName) OrElse Not File.Exists(Rule.ApplicationName)) Then
            Refuse(E_FILENOTFOUND, "no application " & Rule.ApplicationName)
        End If
        Dim Lista As List(Of FwRule) = Leer()
        Lista.RemoveAll(Function(r) String.Compare(r.Name, Rule.Name, True) = 0 AndAlso
                                    String.Compare(r.ApplicationName, Rule.ApplicationName, False) = 0)
        Lista.Add(Rule)
        Guardar(Lista)
    End Sub

    ''' <summary>Removes every rule with that name; no such rule is no error.</summary>
    Public Sub Remove(ByVal Name As String)
        CheckRefusal()
        Dim Lista As List(Of FwRule) = Leer()
        If Lista.RemoveAll(Function(r) String.Compare(r.Name, Name, True) = 0) > 0 Then Guardar(Lista)
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Leer().GetEnumerator()
    End Function

    Friend Shared Sub Refuse(ByVal HResult As Integer, ByVal Why As String)
        Throw New COMException("Firewall stand-in: " & Why, HResult)
    End Sub

    Private Shared Sub CheckRefusal()
        Dim v As String = Environment.GetEnvironmentVariable("FWSTANDIN_REFUSE")
        If Not String.IsNullOrEmpty(v) AndAlso v <> "0" Then Refuse(E_ACCESSDENIED, "access denied (FWSTANDIN_REFUSE)")
    End Sub

    Private Shared Function Leer() As List(Of FwRule)
        Dim Lista As New List(Of FwRule)
        If File.Exists(StorePath) Then
            For Each Line As String In File.ReadAllLines(StorePath)
                Dim r As FwRule = FwRule.FromLine(Line)
                If r IsNot Nothing Then Lista.Add(r)
            Next
        End If
        Return Lista
    End Function

    ''' <summary>A store that cannot be written refuses the change with access denied.</summary>
    Private Shared Sub Guardar(ByVal Lista As List(Of FwRule))
        Dim Temp As String = StorePath & ".new"
        Try
            Directory.CreateDirectory(Path.GetDirectoryName(StorePath))
            Dim Lines As New List(Of String)
            Lines.Add("# name" & vbTab & "application" & vbTab & "action" & vbTab & "profiles" & vbTab & "direction" & vbTab & "enabled" & vbTab & "description")
            For Each r As FwRule In Lista
                Lines.Add(r.ToLine())
            Next
            File.WriteAllLines(Temp, Lines)
            If File.Exists(StorePath) Then File.Delete(StorePath)
            File.Move(Temp, StorePath)
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Refuse(E_ACCESSDENIED, "the store " & StorePath & " cannot be written: " & ex.Message)
        End Try
    End Sub

End Class
