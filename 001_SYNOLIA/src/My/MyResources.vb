' The project's string resources (My.Resources). The program's resource file is not in the
' sources, so, like the StringResources stand-in, each string reads as its own resource name.
Namespace My.Resources

    Friend Module Resources

        Private Function GetString(ByVal name As String) As String
            Return name
        End Function

        Friend ReadOnly Property ComicsStream() As String
            Get
                Return GetString("ComicsStream")
            End Get
        End Property

        Friend ReadOnly Property MSB_18() As String
            Get
                Return GetString("MSB_18")
            End Get
        End Property

        Friend ReadOnly Property MSB_May() As String
            Get
                Return GetString("MSB_May")
            End Get
        End Property

        Friend ReadOnly Property STR_ComleteUserInterface() As String
            Get
                Return GetString("STR_ComleteUserInterface")
            End Get
        End Property

        Friend ReadOnly Property STR_CommunicateUserInterface() As String
            Get
                Return GetString("STR_CommunicateUserInterface")
            End Get
        End Property

        Friend ReadOnly Property STR_ImpulsRLabel() As String
            Get
                Return GetString("STR_ImpulsRLabel")
            End Get
        End Property

        Friend ReadOnly Property STR_OKUserInterface() As String
            Get
                Return GetString("STR_OKUserInterface")
            End Get
        End Property

        Friend ReadOnly Property STR_SImpulsRLabel() As String
            Get
                Return GetString("STR_SImpulsRLabel")
            End Get
        End Property

        Friend ReadOnly Property STR_TimeOut() As String
            Get
                Return GetString("STR_TimeOut")
            End Get
        End Property

        Friend ReadOnly Property STR_TimeOutParameter() As String
            Get
                Return GetString("STR_TimeOutParameter")
            End Get
        End Property

        Friend ReadOnly Property STR_TimeOutUserInterface() As String
            Get
                Return GetString("STR_TimeOutUserInterface")
            End Get
        End Property

        Friend ReadOnly Property STR_WriteAddress() As String
            Get
                Return GetString("STR_WriteAddress")
            End Get
        End Property

    End Module

End Namespace
