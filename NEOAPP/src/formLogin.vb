' The login dialog: gives the user's access level from a password (the level passwords live in AccessLevels.txt next to the exe), changes the level, remembers a password (the hash= line of work\config.txt) and shows the passwords.

Public Class formLogin

    ''' <summary>The program's settings file with one password per level: lines "L3=password".</summary>
    Public Const LEVELS_FILENAME As String = "AccessLevels.txt"
    Private Const TAG_HASH As String = "hash"

    ''' <summary>The level given by the password; AccessLevel_None after a wrong one.</summary>
    Public AccessLevel As Byte
    ''' <summary>The user asked to remember the password (login and change modes).</summary>
    Public savePassRequest As Boolean = False
    ''' <summary>The level came from the password remembered in the config file.</summary>
    Public gotSavedPassword As Boolean = False

    ''' <summary>The last password accepted in this run and its level, so remembering it needs no retyping.</summary>
    Private Shared acceptedPassword As String = Nothing
    Private Shared acceptedLevel As Byte = 0

    Private ReadOnly givenPassword As String
    Private ReadOnly currentLevel As Byte
    Private ReadOnly changeMode As Boolean
    Private ReadOnly showPasswordsMode As Boolean
    ''' <summary>Called with the user's level and no other mode: saves the password of that level.</summary>
    Private ReadOnly rememberMode As Boolean

    ''' <summary>
    ''' pass: a password to try at once (login); level: the user's current level (0 at login);
    ''' changeMode: asks for the password of another level; showPasswordsMode: lists the level
    ''' passwords. With a level and neither mode, it remembers the password of that level.
    ''' </summary>
    Public Sub New(ByVal pass As String, ByVal level As Byte, ByVal changeMode As Boolean, ByVal showPasswordsMode As Boolean)
        InitializeComponent()
        Me.Icon = CType(System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone(), Icon)
        givenPassword = If(pass, String.Empty)
        currentLevel = level
        AccessLevel = level
        Me.changeMode = changeMode
        Me.showPasswordsMode = showPasswordsMode
        rememberMode = level >= MainForm.AccessLevels.AccessLevel_Basic AndAlso Not changeMode AndAlso Not showPasswordsMode

        txtPass.Text = givenPassword
        If showPasswordsMode Then
            Text = "Access Level Passwords"
            lblTitle.Text = "Passwords of each access level"
            txtPass.Visible = False
            chkRemember.Visible = False
            btnCancel.Visible = False
            txtPasswords.Visible = True
        ElseIf changeMode Then
            Text = "Change Access Level"
            lblTitle.Text = "Current level: L" & level.ToString() & ". Enter the password of the new level"
        ElseIf rememberMode Then
            Text = "Remember Password"
            lblTitle.Text = "Enter the password of level L" & level.ToString() & " to remember it"
            chkRemember.Visible = False
        End If
        BrandTextHelper.BrandTextControl(Me)
    End Sub

    Private Sub formLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not File.Exists(LevelsFilePath()) Then lblState.Text = "Access levels file not found"

        If showPasswordsMode Then
            If currentLevel >= MainForm.AccessLevels.AccessLevel_Factory Then
                For Each level As KeyValuePair(Of Byte, String) In ReadLevelPasswords()
                    txtPasswords.AppendText("L" & level.Key.ToString() & ": " & level.Value & vbCrLf)
                Next
            Else
                lblState.Text = "Not allowed at this access level"
            End If
        ElseIf rememberMode Then
            ' A password of this level already accepted in this run is saved without asking again.
            If acceptedPassword IsNot Nothing AndAlso acceptedLevel = currentLevel Then
                DialogResult = If(SavePasswordHash(acceptedPassword), DialogResult.OK, DialogResult.Cancel)
            End If
        ElseIf Not changeMode Then
            ' Login: a remembered password logs in without asking; a given one is tried at once.
            Dim saved As Byte = SavedPasswordLevel()
            If saved >= MainForm.AccessLevels.AccessLevel_Basic Then
                AccessLevel = saved
                gotSavedPassword = True
                DialogResult = DialogResult.OK
            ElseIf givenPassword.Length > 0 Then
                TryLogin(givenPassword)
            End If
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If showPasswordsMode Then
            DialogResult = DialogResult.OK
        ElseIf rememberMode Then
            Dim ok As Boolean = LevelOf(txtPass.Text) = currentLevel AndAlso SavePasswordHash(txtPass.Text)
            If ok Then Accept(txtPass.Text, currentLevel)
            DialogResult = If(ok, DialogResult.OK, DialogResult.Cancel)
        ElseIf changeMode Then
            Dim level As Byte = LevelOf(txtPass.Text)
            If level >= MainForm.AccessLevels.AccessLevel_Basic Then
                AccessLevel = level
                savePassRequest = chkRemember.Checked
                Accept(txtPass.Text, level)
                DialogResult = DialogResult.OK
            Else
                ' The level stays; the user may try again or cancel.
                lblState.Text = "Invalid password"
                txtPass.Clear()
                txtPass.Focus()
            End If
        Else
            TryLogin(txtPass.Text)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>Login: the password's level, or AccessLevel_None for a wrong one (the program then closes).</summary>
    Private Sub TryLogin(ByVal password As String)
        AccessLevel = LevelOf(password)
        If AccessLevel >= MainForm.AccessLevels.AccessLevel_Basic Then
            savePassRequest = chkRemember.Checked
            Accept(password, AccessLevel)
            DialogResult = DialogResult.OK
        Else
            DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Shared Sub Accept(ByVal password As String, ByVal level As Byte)
        acceptedPassword = password
        acceptedLevel = level
    End Sub

#Region "Level passwords and the remembered one"

    Private Shared Function LevelsFilePath() As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, LEVELS_FILENAME)
    End Function

    ''' <summary>The same file MainForm keeps its configuration in.</summary>
    Private Shared Function ConfigFilePath() As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work", "config.txt")
    End Function

    ''' <summary>The passwords of the settings file by level (levels of MainForm.AccessLevels from AccessLevel_Basic).</summary>
    Friend Shared Function ReadLevelPasswords() As SortedDictionary(Of Byte, String)
        Dim levels As New SortedDictionary(Of Byte, String)
        If Not File.Exists(LevelsFilePath()) Then Return levels
        For Each line As String In File.ReadAllLines(LevelsFilePath())
            Dim t As String = line.Trim()
            Dim eq As Integer = t.IndexOf("="c)
            Dim level As Byte
            If t.StartsWith("L") AndAlso eq > 1 AndAlso eq < t.Length - 1 AndAlso Byte.TryParse(t.Substring(1, eq - 1), level) AndAlso
               level >= MainForm.AccessLevels.AccessLevel_Basic AndAlso [Enum].IsDefined(GetType(MainForm.AccessLevels), level) Then
                levels(level) = t.Substring(eq + 1)
            End If
        Next
        Return levels
    End Function

    ''' <summary>The level this password opens; AccessLevel_None when it opens none.</summary>
    Friend Shared Function LevelOf(ByVal password As String) As Byte
        If String.IsNullOrEmpty(password) Then Return MainForm.AccessLevels.AccessLevel_None
        For Each level As KeyValuePair(Of Byte, String) In ReadLevelPasswords()
            If level.Value = password Then Return level.Key
        Next
        Return MainForm.AccessLevels.AccessLevel_None
    End Function

    Private Shared Function HashOf(ByVal password As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(password))).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

    ''' <summary>The level of the password remembered in the config file; AccessLevel_None without one.</summary>
    Private Shared Function SavedPasswordLevel() As Byte
        If Not File.Exists(ConfigFilePath()) Then Return MainForm.AccessLevels.AccessLevel_None
        For Each line As String In File.ReadAllLines(ConfigFilePath())
            If line.StartsWith(TAG_HASH & "=") Then
                Dim hash As String = line.Substring(TAG_HASH.Length + 1).Trim()
                For Each level As KeyValuePair(Of Byte, String) In ReadLevelPasswords()
                    If HashOf(level.Value) = hash Then Return level.Key
                Next
                Exit For
            End If
        Next
        Return MainForm.AccessLevels.AccessLevel_None
    End Function

    ''' <summary>Writes the password's hash as the config file's hash= line (replacing any other).</summary>
    Private Shared Function SavePasswordHash(ByVal password As String) As Boolean
        Try
            Dim lines As New List(Of String)
            If File.Exists(ConfigFilePath()) Then
                For Each line As String In File.ReadAllLines(ConfigFilePath())
                    If Not line.Contains(TAG_HASH) Then lines.Add(line)
                Next
            End If
            lines.Add(TAG_HASH & "=" & HashOf(password))
            Directory.CreateDirectory(Path.GetDirectoryName(ConfigFilePath()))
            File.WriteAllLines(ConfigFilePath(), lines)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
