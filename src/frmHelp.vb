Option Compare Text

''' <summary>
''' Shows the manual, an RTF file named after the executable, and keeps its controls sized to the
''' window.
''' </summary>
Friend Class frmHelp
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmHelp
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		' An instance becomes the shared default only when DefInstance creates it or when this
		' form is the program's start-up type.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'--- THE FIRST INSTANCE OF THE START-UP FORM IS THE DEFAULT INSTANCE ---
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmHelp
		Get
			' A closed form is disposed, so a fresh one is built on the next access.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmHelp()
				m_InitializingDefInstance = False
			End If
			Return m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmHelp)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub frmHelp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'---------------------------------------------
		'--- ENABLE TRANSPARENT BACKGROUND CONTROLS---
		'---------------------------------------------
		Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

		'---------------------------------------------
		'--- DISPLAY HELP FILE IN HELP TEXT WINDOW ---
		'---------------------------------------------
		Dim InFile As System.IO.StreamReader = Nothing

		Try

			'------------------------------------
			'--- SET WINDOW TITLE TO HELP NAME ---
			'------------------------------------
			Dim Tmp As String = Replace(MyName, ".exe", "", 1)
			' For example, "Logger.exe" gives the title "Logger Instruction Manual" and the file
			' "Logger.rtf".
			Me.Text = Tmp & " Instruction Manual"

			'--------------------------------------------
			'--- OPEN RICH TEXT FILE IN DATA DIRECTORY --- 
			'--- IF NOT FOUND, OPEN IN PROGRAM DIR.    --- 
			'--------------------------------------------
			Dim HelpFile As String = Tmp & ".rtf"
			' The copy in the data folder wins over the one in the program folder. Paths are
			' joined directly, so both folders must end with a separator.
			If My.Computer.FileSystem.FileExists(MyDataPath & HelpFile) = True Then
				'--- LOAD HELP FILE FROM DATA DIR ---
				InFile = New System.IO.StreamReader(MyDataPath & HelpFile)
				' Content that is not valid RTF throws here and is reported by the handler below.
				rtbHelp.Rtf = InFile.ReadToEnd
				InFile.Close()
			Else
				If My.Computer.FileSystem.FileExists(MyPath & HelpFile) = True Then
					'--- LOAD HELP FILE FROM PROGRAM EXE DIR ---
					InFile = New System.IO.StreamReader(MyPath & HelpFile)
					rtbHelp.Rtf = InFile.ReadToEnd
					InFile.Close()

				Else
					'--- FILE NOT FOUND EXCEPTION ---
                    Me.Hide()
					' Hide first so a blank window is not left behind the message box.
					MsgBox("Help file not found!  On-screen help is not available." & vbCrLf & vbCrLf & "FILE:  " & HelpFile, MsgBoxStyle.Critical, "HELP FILE ERROR!")
					Me.Close()
				End If
			End If
		Catch ex As Exception
            Me.Hide()
			MsgBox("Error reading help file!" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "On-screen help is not available.", MsgBoxStyle.Critical, "HELP FILE ERROR!")
			' The reader may still be open if reading or parsing failed.
			If Not IsNothing(InFile) Then InFile.Close()
			Me.Close()
		End Try
	End Sub

	Private Sub frmHelp_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

		Dim ctlCoordinateX As Single
		Dim ctlCoordinateY As Single
		Dim ctlWidth As Single
		Dim ctlHeight As Single

		Try

			'------------------------------------------------------------------------------------
			'--- ADJUST ALL CONTROLS' LOCATIONS AND SIZES BASED UPON NEW SIZE OF FORM ON RESIZE --- 
			'------------------------------------------------------------------------------------

			'  --- rtbHelp ---

			'-----------------------------------------------------------------------------
			'--- INITALIZE WITH SFRTB COORDINATES DURING VISUAL DESIGN FOR DEFAULT SIZE ---
			'-----------------------------------------------------------------------------
			ctlCoordinateX = 8
			ctlCoordinateY = 12
			' The margins match the designer layout. At 566x406 with a 32-high button, the box is
			' 550x354. The 20 is the 12 top margin plus a 4 gap plus a 4 bottom margin.
			ctlWidth = Me.ClientRectangle.Width - 16
			ctlHeight = Me.ClientRectangle.Height - btnExitHelp.Height - 20

			'-------------------------------------------------------------------
			'--- APPLY NEW CTL DIMENSIONS AND LOCATION AFTER RESIZE OF WINDOW ---
			'-------------------------------------------------------------------
			Call rtbHelp.SetBounds(ctlCoordinateX, ctlCoordinateY, ctlWidth, ctlHeight)

			'  --- btnExitHelp ---

			'-----------------------------------------------------------------------------
			'--- INITALIZE WITH SFBUT COORDINATES DURING VISUAL DESIGN FOR DEFAULT SIZE ---
			'-----------------------------------------------------------------------------
			ctlCoordinateX = 8
			' The button starts 4 below the box, at 370 in the example above.
			ctlCoordinateY = ctlCoordinateY + ctlHeight + 4
			' Height is not in the specified bounds, so the 0 is ignored and the button keeps its
			' height.
			Call btnExitHelp.SetBounds(ctlCoordinateX, ctlCoordinateY, ctlWidth, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y Or System.Windows.Forms.BoundsSpecified.Width)

		Catch ex As Exception

			' A layout failure is treated as fatal to the whole program.
			MsgBox("Error re-sizing Help window!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "FATAL ERROR!")
			AbortProgram = True
			ExitProgram(False)
		End Try

	End Sub

	Private Sub btnExitHelp_Click(sender As Object, e As EventArgs) Handles btnExitHelp.Click
		'----------------------------
		'--- EXIT BUTTON CLICKED ----
		'----------------------------
		Me.Close()
	End Sub

End Class
