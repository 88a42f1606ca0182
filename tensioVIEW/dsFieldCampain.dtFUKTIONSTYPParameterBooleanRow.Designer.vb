Partial Public Class dsFieldCampain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtFUKTIONSTYPParameterBooleanRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtFUKTIONSTYPParameterBoolean As dtFUKTIONSTYPParameterBooleanDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ParameterName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.ParameterNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ParameterName in Tabelle dtFUKTIONSTYPParameterBoolean ist "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.ParameterNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alpha() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.alphaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte alpha in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.alphaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property n() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.nColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte n in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.nColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lambda() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.lambdaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte lambda in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.lambdaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_r() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.th_rColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte th_r in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.th_rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_s() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.th_sColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte th_s in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.th_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tau() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.tauColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte tau in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.tauColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ks() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.KsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ks in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.KsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alpha2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.alpha2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte alpha2 in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.alpha2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property n2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.n2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte n2 in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.n2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property w2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.w2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte w2 in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.w2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Model() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameterBoolean.ModelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Model in Tabelle dtFUKTIONSTYPParameterBoolean ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameterBoolean.ModelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsParameterNameNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.ParameterNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetParameterNameNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.ParameterNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalphaNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.alphaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalphaNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.alphaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.nColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.nColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IslambdaNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.lambdaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetlambdaNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.lambdaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isth_rNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.th_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setth_rNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.th_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isth_sNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.th_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setth_sNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.th_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstauNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.tauColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettauNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.tauColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKsNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.KsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKsNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.KsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isalpha2Null() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.alpha2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setalpha2Null()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.alpha2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isn2Null() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.n2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setn2Null()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.n2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isw2Null() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.w2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setw2Null()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.w2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsModelNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameterBoolean.ModelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetModelNull()
            Me(Me.tabledtFUKTIONSTYPParameterBoolean.ModelColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtFUKTIONSTYPParameterRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtFUKTIONSTYPParameter As dtFUKTIONSTYPParameterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtFUKTIONSTYPParameter = CType(Me.Table,dtFUKTIONSTYPParameterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BusAdress() As Byte
            Get
                Return CType(Me(Me.tabledtFUKTIONSTYPParameter.BusAdressColumn),Byte)
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.BusAdressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SubAdress() As Byte
            Get
                Return CType(Me(Me.tabledtFUKTIONSTYPParameter.SubAdressColumn),Byte)
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.SubAdressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ParameterName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.ParameterNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ParameterName in Tabelle dtFUKTIONSTYPParameter ist DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.ParameterNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alpha() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.alphaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte alpha in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.alphaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property n() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.nColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte n in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.nColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property lambda() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.lambdaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte lambda in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.lambdaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_r() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.th_rColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte th_r in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.th_rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property th_s() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.th_sColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte th_s in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.th_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property tau() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.tauColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte tau in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.tauColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ks() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.KsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Ks in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.KsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alpha2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.alpha2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte alpha2 in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.alpha2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property n2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.n2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte n2 in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.n2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property w2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.w2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte w2 in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.w2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
