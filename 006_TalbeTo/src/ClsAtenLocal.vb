' Loads the numbering setup for a document code from CodigoCNP joined to Expediente and
' GrupoIdioma: entity, type, separator, prefix, starting counter and a one-character-per-position
' structure. It keeps these in private fields and passes the table name "COR" plus entity, with
' the structure, to Brain.ML_BbddCnp.ClsAtenBbddCnp.GetDatosCNP. GetDatosCNP or CNPGeneral must
' run before NextCNP, because NextCNP relies on _sEntidad and _sInit that they fill. Each method
' opens its own SQLProvider and DataClass from _iLocal and destroys the DataClass in Finally, and
' failures come back as False or an empty string.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Data.SqlClient
Public Class ClsAtenLocal

    ''' <summary>
    ''' Value handed to every SQLProvider and to the Brain call; eLocal is 0, so the parameterless
    ''' constructor also leaves _iLocal at eLocal.
    ''' </summary>
    Public Enum LocalPDefault
        eLocal = 0
        ePDefault = 1
    End Enum

    Private _iLocal As LocalPDefault
    Private _sEntidad As String
    Private _sTipo As String
    Private _sInit As String
    Private _sSeparador As String
    Private _sPrefijo As String
    ''' <summary>
    ''' One character per non-null code column, in column order, so its length is the count of
    ''' non-null columns; columns 'A', NULL, 'B' give "AB".
    ''' </summary>
    Private _sCNP As String                 'Estructura del CNP
    Public Sub New()


    End Sub

    Public Sub New(Optional ByVal iLocal As LocalPDefault = ClsAtenLocal.LocalPDefault.eLocal)
        _iLocal = iLocal

    End Sub


    ''' <summary>
    ''' Only the first matching row is read; with no row the fields keep earlier values and the
    ''' Brain call still runs, and its result becomes the return value.
    ''' </summary>
    Public Function GetDatosCNP(ByVal iFic As Integer, ByVal iFor As Integer, Optional ByVal iLocal As LocalPDefault = LocalPDefault.eLocal) As Boolean
        Dim oProvider As SQLProvider
        Dim oDataClass As DataClass
        Dim bRec As Boolean
        Dim orD As SqlDataReader
        Dim strSQL As String

        ' The provider is built from the _iLocal set in the constructor.
        oProvider = New SQLProvider(_iLocal)
        Try
            oDataClass = oProvider.CreateDataClass
            strSQL = "SELECT CNPEntidad,CNPTipoEntidad,CNPSeparador,CNPPrefijo,CNPInit," _
                    & "CNPCodigo1,CNPCodigo2,CNPCodigo3,CNPCodigo4,CNPCodigo5," _
                    & "CNPCodigo6,CNPCodigo7,CNPCodigo8,CNPCodigo9,CNPCodigo10," _
                    & "CNPCodigo11,CNPCodigo12,CNPCodigo13,CNPCodigo14,CNPCodigo15," _
                    & "CNPCodigo16,CNPCodigo17,CNPCodigo18,CNPCodigo19,CNPCodigo20 " _
                    & "FROM CodigoCNP,Expediente,GrupoIdioma WHERE CNPCodigoFic=" & CStr(iFic)
            strSQL = strSQL & " AND CNPEntidad=ExpCodEnt"
            strSQL = strSQL & " AND ExpCodIdiGrupo=GGrCodigoIdioma AND CNPCodIdiGrupo=GGrCodigoIdioma"
            strSQL = strSQL & " AND CNPCodigoForma=" & CStr(iFor)
            strSQL = strSQL & " AND CNPCodigoDoc=1"
            orD = oDataClass.GetDataReader(strSQL, bRec)

            If bRec Then
                orD.Read()
                ' With Option Strict Off these assign by implicit conversion; a NULL in any of
                ' these five columns fails the conversion and ends in the Catch with False.
                _sEntidad = orD.GetValue(0)
                _sTipo = orD.GetValue(1)
                _sSeparador = orD.GetValue(2)
                _sPrefijo = orD.GetValue(3)
                _sInit = orD.GetValue(4)
                _sCNP = ""
                For i As Integer = 0 To 19
                    If Not orD.IsDBNull(5 + i) Then
                        ' CChar keeps only the first character of the column value.
                        _sCNP = _sCNP & CChar(orD.GetValue(5 + i))      'Inicializamos la estructura
                    End If
                Next i

                orD.Close()
            End If

            ' The table name joins "COR" and the entity, so entity "12" gives "COR12".
            GetDatosCNP = Brain.ML_BbddCnp.ClsAtenBbddCnp.GetDatosCNP("COR" & _sEntidad, _sCNP, _iLocal)

        Catch ex As Exception
            GetDatosCNP = False
        Finally
            ' Finally runs on success, on exceptions and on early exits, so the DataClass is
            ' always destroyed once it exists.
            If Not oDataClass Is Nothing Then
                oDataClass.Destroy()
            End If
            oDataClass = Nothing
            oProvider = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Example: _sInit "0041", iInc 1 gives 41+1=42 formatted as "0000", that is "0042", and the
    ''' result is sDoc &amp; "0042" &amp; FechaYMD. Format pads but never cuts, so "9999"+1 gives
    ''' "10000" and widens _sInit.
    ''' </summary>
    Public Function NextCNP(ByVal sDoc As String, Optional ByVal iInc As Integer = 1) As String
        Dim oProvider As SQLProvider
        Dim oDataClass As DataClass
        Dim strSQL As String

        oProvider = New SQLProvider(_iLocal)
        Try
            oDataClass = oProvider.CreateDataClass
            strSQL = "SELECT Subfijo FROM COREXP Where cod_sec=" & CStr(iInc)
            oDataClass.ExecuteSQL(strSQL)
            ' The stored counter is advanced first; if that fails, "" is returned and _sInit stays
            ' as it was.
            If Not CNPUpdate("COR" & _sEntidad, iInc) Then
                NextCNP = ""
                Exit Function
            End If
            Dim sNum As String = Format(CInt(_sInit) + iInc, StrDup(Len(_sInit), "0"))
            ' Saving the new number lets the next call continue from it, for example "0043" after
            ' "0042".
            _sInit = sNum
            NextCNP = sDoc & sNum & FechaYMD

        Catch ex As Exception
            NextCNP = ""
        Finally
            If Not oDataClass Is Nothing Then
                oDataClass.Destroy()
            End If
            oDataClass = Nothing
            oProvider = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Finds the CODCNPADMIN row whose trimmed Tabla equals sTable, with quotes doubled, and
    ''' proceeds only if its third column equals "A". It then adds alInc to the second column and
    ''' writes the sum back as Autonum. It returns False when no row exists, when the group differs
    ''' or when any error occurs.
    ''' </summary>
    Private Function CNPUpdate(ByVal sTable As String, ByVal alInc As Integer) As Boolean
        ' Hacemos el update para reflejar el siguiente CNP en la tabla
        Dim orD As SqlDataReader
        Dim oProvider As SQLProvider
        Dim oDataClass As DataClass
        Dim bRec As Boolean, lNew As Integer
        Dim sGrp As String, strSQL As String
        Const gControl As Char = "A"

        oProvider = New SQLProvider(_iLocal)
        Try
            oDataClass = oProvider.CreateDataClass
            strSQL = "SELECT * FROM CODCNPADMIN WHERE rtrim(ltrim(Tabla))='" & Replace(sTable, "'", "''") & "'" & " FOR UPDATE"
            orD = oDataClass.GetDataReader(strSQL, bRec)
            If bRec Then
                orD.Read()
                sGrp = orD.GetString(2)
                ' A different group blocks the update; Exit Function inside Try still runs the
                ' Finally.
                If sGrp <> gControl Then
                    CNPUpdate = False
                    Exit Function
                End If
                ' With a stored value of 41 and alInc 1 the new Autonum is 42.
                lNew = orD.GetInt32(1) + alInc
                orD.Close()
                strSQL = "UPDATE CODCNPADMIN SET Autonum=" & CStr(lNew) & ",GrupoAsignador='" & gControl & "' WHERE rtrim(ltrim(Tabla))='" & Replace(sTable, "'", "''") & "'"
                oDataClass.ExecuteSQL(strSQL)
                CNPUpdate = True
            Else
                CNPUpdate = False
            End If

        Catch ex As Exception
            CNPUpdate = False
        Finally
            If Not oDataClass Is Nothing Then
                oDataClass.Destroy()
            End If
            oDataClass = Nothing
            oProvider = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same flow as GetDatosCNP, but it matches on CNPCodEnt/CNPCodFor/CNPCodDoc and builds the
    ''' structure from 30 columns instead of 20.
    ''' </summary>
    Public Function CNPGeneral(ByVal iFic As Integer, ByVal iFor As Integer) As Boolean
        'Obtiene los datos del fichero completo (expediente), formulario no informatizado que no acaba en grupo y codigos de archivos
        Dim oProvider As SQLProvider
        Dim oDataClass As DataClass
        Dim orD As SqlDataReader
        Dim arrAux(1) As String
        Dim bRec As Boolean, bOk As Boolean, bEnc As Boolean
        Dim strSQL As String

        oProvider = New SQLProvider(_iLocal)
        Try
            oDataClass = oProvider.CreateDataClass
            strSQL = "SELECT CNPCodEnt,CNPTipoEnt,CNPSeparador,CNPPrefijo,CNPInit," _
                    & "CNPControl1,CNPControl2,CNPControl3,CNPControl4,CNPControl5," _
                    & "CNPControl6,CNPControl7,CNPControl8,CNPControl9,CNPControl10," _
                    & "CNPControl11,CNPControl12,CNPControl13,CNPControl14,CNPControl15," _
                    & "CNPControl16,CNPControl17,CNPControl18,CNPControl19,CNPControl20," _
                    & "CNPCodigo21,CNPCodigo22,CNPCodigo23,CNPCodigo24,CNPCodigo25," _
                    & "CNPCodigo26,CNPCodigo27,CNPCodigo28,CNPCodigo29,CNPCodigo30 " _
                    & "FROM CodigoCNP,Expediente,GrupoIdioma WHERE CNPCodigoFic=" & CStr(iFic)
            strSQL = strSQL & " AND CNPCodEnt=ExpCodEnt"
            strSQL = strSQL & " AND ExpCodIdiGrupo=GGrCodigoIdioma AND CNPCodIdiGrupo=GGrCodigoIdioma"
            strSQL = strSQL & " AND CNPCodFor=" & CStr(iFor)
            strSQL = strSQL & " AND CNPCodDoc=1"
            orD = oDataClass.GetDataReader(strSQL, bRec)

            If bRec Then
                orD.Read()
                _sEntidad = orD.GetValue(0)
                _sTipo = orD.GetValue(1)
                _sSeparador = orD.GetValue(2)
                _sPrefijo = orD.GetValue(3)
                _sInit = orD.GetValue(4)
                _sCNP = ""
                For i As Integer = 0 To 29           'cuatro ultimos reservados para grupo+3 de archivos
                    If Not orD.IsDBNull(5 + i) Then
                        _sCNP = _sCNP & CChar(orD.GetValue(5 + i))      'Inicializamos la estructura
                    End If
                Next i

                orD.Close()
            End If

            ' Like GetDatosCNP, the Brain call runs even when no row was found, using whatever
            ' _sEntidad and _sCNP already hold.
            CNPGeneral = Brain.ML_BbddCnp.ClsAtenBbddCnp.GetDatosCNP("COR" & _sEntidad, _sCNP, _iLocal)

        Catch ex As Exception
            CNPGeneral = False
        Finally
            If Not oDataClass Is Nothing Then
                oDataClass.Destroy()
            End If
            oDataClass = Nothing
            oProvider = Nothing
        End Try
    End Function
End Class
