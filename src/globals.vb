''' <summary>
''' Program-wide state and record types shared by the forms and module main.
''' </summary>
Public Module globals

    ''' <summary>
    ''' A Dim inside a Structure declares a Public member. Every field of these record types can
    ''' therefore be read and written by any form.
    ''' </summary>
    Public Structure contactRecType
        Dim arecID As Long
        Dim accountID As Integer
        Dim blockID As Integer
        Dim firstname As String
        Dim lastname As String
        Dim title As String
        Dim account As String
        Dim dSPri As String
        Dim dSBU As String
        Dim com1 As Integer
        Dim com2 As Integer
        Dim com3 As Integer
        Dim psword As String
        Dim phone1 As String
        Dim phone2 As String
        Dim email As String
        Dim addr As String
        Dim dSData As String
        Dim fax As String
        Dim delflag As String
    End Structure

    Public Structure accountstype
        Dim accountID As Long
        Dim accountName As String
        Dim com1 As String
        Dim com2 As String
        Dim com3 As String
        Dim status As String
    End Structure

    Public Structure chartobjecttype
        Dim accountID As Integer
        Dim arecID As Long
        Dim objtype As String
        Dim monumber As Integer
        Dim l_xs As Integer
        Dim t_ys As Integer
        Dim r_xf As Integer
        Dim b_yf As Integer
        Dim blockID As Integer
        Dim startOrgBlk As Integer
        Dim endOrgBlk As Integer
        Dim ilinetype As Integer
        Dim dsPri As String
        Dim dsBU As String
        Dim dsPtype As String
        Dim dsStype As String
        Dim aobjnum1 As Integer
        Dim aobjnum2 As Integer
        Dim aobjnum3 As Integer
        Dim aobjnum4 As Integer
        Dim pcmidX As Integer
        Dim pcmidY As Integer
        Dim label As String
        Dim com1 As Integer
        Dim com2 As Integer
        Dim com3 As Integer
        Dim delflag As String
        Dim newflag As String
        Dim firstname As String
        Dim lastname As String
        Dim title As String
    End Structure

    Public Structure chartlabeltype
        Dim label As String
    End Structure

    Public Structure noteCardType
        Dim arecID As Integer
        Dim accountID As Integer
        Dim accountName As String
        Dim title As String
        Dim content As String
        Dim delflag As String
        Dim newflag As String
    End Structure

    Public Structure registrationtype
        Dim fname As String
        Dim lname As String
        Dim organization As String
        Dim password As String
        Dim lastupdate As String
        Dim registered As Boolean
    End Structure

    Public Structure linetype
        Dim Type As String
        Dim revarrow As Boolean
        Dim arrowsets As Short
    End Structure

    Public Structure cgtype
        Dim blid As Short
        Dim locked As Short
    End Structure

    Public Structure dctype
        Dim blid As Short
        Dim nxt_to_blid As Short
    End Structure

    Public Structure connectcounttype
        Dim arecnum As Integer
        Dim blockID As Integer
        Dim connections As Short
        Dim lastname As String
        Dim posx As Integer
        Dim posy As Integer
    End Structure

    Public Structure hubtype
        Dim hubBlockID As Short
        Dim items As Short
        ''' <summary>
        ''' An array field in a structure starts as Nothing and needs its own ReDim for each hubtype
        ''' value. Assigning one hubtype to another copies only the array reference, so both copies
        ''' share and change the same dC elements.
        ''' </summary>
        Dim dC() As Short
    End Structure

    Public Structure nodetype
        Dim hubBlockID As Short
        Dim dC As Short
    End Structure

    ' Object type of a line on the drawing control.
    Public Const OBJT_LINE As Short = 1

    ''' <summary>
    ''' Module-level New initializers run when any member of globals is first used. So these two
    ''' forms are created at that moment, not when they are first shown.
    ''' </summary>
    Public SAMmain As New frmSAMmain
    Public registrationform As New frmRegistration
    Public appPath As String
    Public dataPath As String
    Public commonMsg As String
    Public reg As registrationtype
    ''' <summary>
    ''' cmdt9Update_Click in frmdsQuestions sets this to False just before it shows frmdsresults as
    ''' a modal dialog and reads it once the dialog closes. When it is True, the form copies styleP
    ''' and styleS into its new styles and labels. Because it is shared program-wide, it has to be
    ''' reset before each dialog; a True left over from an earlier dialog would apply the result
    ''' without the user choosing Update.
    ''' </summary>
    Public updateflag As Boolean

    Public bootaccountID As Integer
    Public bootaccountName As String
    Public wTop As Integer
    Public wLeft As Integer
    Public wWidth As Integer
    Public wHeight As Integer
    Public radius As Integer

    Public activeAccountID As Integer
    Public activeAccountName As String
    Public accountsIndex As Integer
    ''' <summary>
    ''' Arrays declared without a size here stay Nothing until they are ReDim'd. Any read or UBound
    ''' call before that throws.
    ''' </summary>
    Public accountsX() As accountstype

    Public contactRec As contactRecType
    Public crec() As contactRecType
    Public crecs As Integer
    Public crecIndex As Integer
    Public orec() As chartobjecttype
    Public objrecs As Integer
    Public orecIndex As Integer
    Public noteCards() As noteCardType
    Public ncRecs As Integer

    Public prec() As chartobjecttype
    Public precs As Integer
    Public pCrec As Integer
    Public connectcount() As connectcounttype
    Public hub() As hubtype
    Public hubs As Short
    Public node() As nodetype
    Public nodes As Short
    Public cg() As Short
    Public cgt() As cgtype
    Public BUList() As Short
    Public BUcount As Short
    Public HubChart(,) As Short
    Public PageChart(,) As Short
    Public nearestrow As Short
    Public nearestcol As Short

    ''' <summary>
    ''' dsDetermine sets styleP and styleS to the names of the highest and next highest scoring
    ''' styles, taken from the cPB to cAV strings below. When no answer scores, they are set to
    ''' empty strings. The questionnaire form reads them only after its results dialog closes, so
    ''' their values are valid only until the next dsDetermine call.
    ''' </summary>
    Public styleP As String
    Public styleS As String
    ''' <summary>
    ''' dsDetermine reads these five names afresh on every call, in the order cPB, cAC, cAF, cMN,
    ''' cAV, and that order also breaks ties between equal scores. A name that was never assigned is
    ''' Nothing, and dsDetermine passes it straight through to styleP or styleS in place of an empty
    ''' string.
    ''' </summary>
    Public cAV As String
    Public cMN As String
    Public cPB As String
    Public cAF As String
    Public cAC As String

    Public title As String
    Public firstname As String
    Public lastname As String
    Public label As String
    Public cancelflag As Boolean
    Public drawflag As Boolean
    Public objecthit As Boolean
    Public opmode As String
    Public ilines As Short
    Public chrtscale As String
    Public newLineType As Short
    Public movemode As String
    Public OrgEditFlag As Boolean
    Public comm1 As String
    Public comm2 As String
    Public comm3 As String
    Public accfile As String
    Public objfile As String
    Public recttype As String

End Module
