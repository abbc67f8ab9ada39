Namespace Flash_Game_Studio
''' <summary>
''' Module members are promoted to the enclosing namespace in VB, so code elsewhere in this
''' namespace can use Flash and FlashVar without writing Custom in front.
''' </summary>
Module Custom

    ''' <summary>
    ''' Holds the data for one game entry: a name, an SWF string, a preview image, a display size,
    ''' favorite state and free-text notes. Values are stored as given and nothing here checks or
    ''' loads them.
    ''' </summary>
    Public Class Flash
        Private sName As String
        Private sSWF As String
        Private sImage As String
        Private iWidth As Integer
        Private iHeight As Integer
        ''' <summary>
        ''' Defaults to False. iFavIndex has no initializer, so it starts at 0, the same as
        ''' ImageIndex, even for an entry that is not a favorite.
        ''' </summary>
        Private bFavorited As Boolean = False
        Private iFavIndex As Integer
        ''' <summary>
        ''' Starts as an empty string, so Notes reads "" rather than Nothing until it is set.
        ''' </summary>
        Private sNotes As String = ""
        Private iImageIndex As Integer = 0

        Public Property Name() As String
            Get
                Return sName
            End Get
            Set(ByVal value As String)
                sName = value
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return iWidth
            End Get
            Set(ByVal value As Integer)
                iWidth = value
            End Set
        End Property

        Public Property Height() As Integer
            Get
                Return iHeight
            End Get
            Set(ByVal value As Integer)
                iHeight = value
            End Set
        End Property

        Public Property SWF() As String
            Get
                Return sSWF
            End Get
            Set(ByVal value As String)
                sSWF = value
            End Set
        End Property

        Public Property Image() As String
            Get
                Return sImage
            End Get
            Set(ByVal value As String)
                sImage = value
            End Set
        End Property

        Public Property Favorited() As Boolean
            Get
                Return bFavorited
            End Get
            Set(ByVal value As Boolean)
                bFavorited = value
            End Set
        End Property

        Public Property FavoriteIndex() As Integer
            Get
                Return iFavIndex
            End Get
            Set(ByVal value As Integer)
                iFavIndex = value
            End Set
        End Property

        Public Property ImageIndex() As Integer
            Get
                Return iImageIndex
            End Get
            Set(ByVal value As Integer)
                iImageIndex = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Return sNotes
            End Get
            Set(ByVal value As String)
                sNotes = value
            End Set
        End Property

        ''' <summary>
        ''' Builds one "Label: value" line per field, joined with Environment.NewLine, with no
        ''' trailing newline. Notes and ImageIndex are left out. The &amp; operator turns the
        ''' numbers and the Boolean into text, so an entry 640 wide that is favorited gives the
        ''' lines "Width: 640" and "Favorited: True".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return "Name: " & Name & Environment.NewLine & "Image: " & Image & Environment.NewLine & "SWF: " & SWF & Environment.NewLine & "Width: " & Width & Environment.NewLine & "Height: " & Height & Environment.NewLine & "Favorited: " & Favorited & Environment.NewLine & "FavIndex: " & FavoriteIndex
        End Function
    End Class

    ''' <summary>
    ''' Holds a name/value pair for a variable in the running movie, plus a frozen flag. SetValue
    ''' writes the value once. FreezeValue registers the instance in the shared VarList and the
    ''' lbFrozen list box, and Unfreeze removes it from both.
    ''' </summary>
    Public Class FlashVar
        Private sName As String
        Private sValue As String
        ''' <summary>
        ''' A new variable starts unfrozen. Only FreezeValue, Unfreeze or the property setter change
        ''' this flag.
        ''' </summary>
        Private bFrozen As Boolean = False

        Public Property Name() As String
            Get
                Return sName
            End Get
            Set(ByVal value As String)
                sName = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Value directly changes only the cached string. Unlike SetValue, it never reaches
        ''' frmGame.Flash.
        ''' </summary>
        Public Property Value() As String
            Get
                Return sValue
            End Get
            Set(ByVal value As String)
                sValue = value
            End Set
        End Property

        Public Property Frozen() As Boolean
            Get
                Return bFrozen
            End Get
            Set(ByVal value As Boolean)
                bFrozen = value
            End Set
        End Property

        ''' <summary>
        ''' No return type is declared, so the True/False result comes back as an Object. The cached
        ''' value is assigned only after frmGame.Flash.SetVariable returns. If that call throws,
        ''' Value keeps its previous content and False is returned.
        ''' </summary>
        Public Function SetValue(ByVal Value As String)
            Try
                frmGame.Flash.SetVariable(Name, Value)
                Me.sValue = Value
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Does not call SetVariable. It caches Value, marks the instance frozen, adds its name to
        ''' lbFrozen and the instance to VarList, then starts tmrFreeze. Nothing checks for an
        ''' existing entry, so freezing the same instance twice adds it twice to both lists. Any
        ''' exception makes it return False.
        ''' </summary>
        Public Function FreezeValue(ByVal Value As String)
            Try
                frmVarControl.lbFrozen.Items.Add(Name)
                Me.sValue = Value
                Frozen = True
                VarList.Add(Me)
                frmVarControl.tmrFreeze.Start()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Inside this method, Name means the parameter, which is never read. The list-box entry to
        ''' remove is found through Me.Name instead.
        ''' </summary>
        Public Function Unfreeze(ByVal Name As String)
            Try
                Frozen = False
                VarList.Remove(Me)
                frmVarControl.lbFrozen.Items.Remove(Me.Name)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Uses the same "Label: value" layout as Flash.ToString, but this one ends with a newline
        ''' after the Value line.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return "Name: " & Name & Environment.NewLine & "Frozen: " & Frozen & Environment.NewLine & "Value: " & Value & Environment.NewLine
        End Function

    End Class

End Module
End Namespace
