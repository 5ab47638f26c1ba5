Namespace My.Resources

    ' Strongly typed access to res_Fixed_Texts_Dll.resx, embedded as
    ' Zmanim_Info_2013.res_Fixed_Texts_Dll.resources.
    Friend Module res_Fixed_Texts_Dll

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Zmanim_Info_2013.res_Fixed_Texts_Dll", GetType(res_Fixed_Texts_Dll).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        ' The built-in locations table, in the simple table text format, keyed by ID.
        Friend ReadOnly Property WorldPlc() As String
            Get
                Return ResourceManager.GetString("WorldPlc", resourceCulture)
            End Get
        End Property

    End Module

End Namespace
