' Stand-in for the sign-in service of the product's common framework (Z01I01V01): the signed-in
' member, pc, group and user and the member's options, read from the program's settings.
Imports System.Configuration

Namespace jp.pelrora.LabelPrintClient.Z01I01V01.Configuration

    Public Class SystemContext
        Public Shared ComMemberID, ComPcID, LoginGroupID, LoginGroupNM, LoginUserID, LoginUserNM, MachineId As String
        Public Shared CommonCust As Integer
        Public Shared AddressExcludeFlg As Boolean
        Public Shared MemberDic As New MemberDictionary
        Private Shared m_AllowConfirmMsg As Boolean

        Public Class MemberDictionary
            Public FrzUtlPbyFlg As String
        End Class

        ''' <summary>Reads the sign-in values; False when one of them is missing.</summary>
        Public Shared Function Initialize() As Boolean
            ' The settings file is read anew each time, so a changed setting counts from the next start.
            Dim settings As KeyValueConfigurationCollection = ConfigurationManager.OpenMappedExeConfiguration(
                New ExeConfigurationFileMap With {.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile},
                ConfigurationUserLevel.None).AppSettings.Settings
            For Each key As String In New String() {"ComMemberID", "ComPcID", "LoginGroupID", "LoginGroupNM", "LoginUserID", "LoginUserNM", "MachineId", "CommonCust", "AllowConfirmMsg", "AddressExcludeFlg", "FrzUtlPbyFlg"}
                If settings(key) Is Nothing Then Return False
            Next
            Dim s As Func(Of String, String) = Function(key) settings(key).Value
            ComMemberID = s("ComMemberID")
            ComPcID = s("ComPcID")
            LoginGroupID = s("LoginGroupID")
            LoginGroupNM = s("LoginGroupNM")
            LoginUserID = s("LoginUserID")
            LoginUserNM = s("LoginUserNM")
            MachineId = s("MachineId")
            CommonCust = CInt(s("CommonCust"))
            m_AllowConfirmMsg = CBool(s("AllowConfirmMsg"))
            AddressExcludeFlg = CBool(s("AddressExcludeFlg"))
            MemberDic.FrzUtlPbyFlg = s("FrzUtlPbyFlg")
            Return True
        End Function

        Public Shared Function AllowConfirmMsg() As Boolean
            Return m_AllowConfirmMsg
        End Function
    End Class

End Namespace

Namespace jp.pelrora.LabelPrintClient.Z01I01V01.Constant

    Public Class ProcessMode
        Public Const INSERT_MODE As Integer = 1
        Public Const UPDATE_MODE As Integer = 2
    End Class

End Namespace
