Option Strict Off
Option Explicit On

Partial Public Class dsFieldCampain
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtFUKTIONSTYPParameterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Model() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFUKTIONSTYPParameter.ModelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Model in Tabelle dtFUKTIONSTYPParameter ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFUKTIONSTYPParameter.ModelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsParameterNameNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.ParameterNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetParameterNameNull()
            Me(Me.tabledtFUKTIONSTYPParameter.ParameterNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsalphaNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.alphaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetalphaNull()
            Me(Me.tabledtFUKTIONSTYPParameter.alphaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.nColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnNull()
            Me(Me.tabledtFUKTIONSTYPParameter.nColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IslambdaNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.lambdaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetlambdaNull()
            Me(Me.tabledtFUKTIONSTYPParameter.lambdaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isth_rNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.th_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setth_rNull()
            Me(Me.tabledtFUKTIONSTYPParameter.th_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isth_sNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.th_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setth_sNull()
            Me(Me.tabledtFUKTIONSTYPParameter.th_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstauNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.tauColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettauNull()
            Me(Me.tabledtFUKTIONSTYPParameter.tauColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKsNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.KsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKsNull()
            Me(Me.tabledtFUKTIONSTYPParameter.KsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isalpha2Null() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.alpha2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setalpha2Null()
            Me(Me.tabledtFUKTIONSTYPParameter.alpha2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isn2Null() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.n2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setn2Null()
            Me(Me.tabledtFUKTIONSTYPParameter.n2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isw2Null() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.w2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setw2Null()
            Me(Me.tabledtFUKTIONSTYPParameter.w2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsModelNull() As Boolean
            Return Me.IsNull(Me.tabledtFUKTIONSTYPParameter.ModelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetModelNull()
            Me(Me.tabledtFUKTIONSTYPParameter.ModelColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtFutherParametersRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtFutherParameters As dtFutherParametersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtFutherParameters = CType(Me.Table,dtFutherParametersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BusAdress() As Byte
            Get
                Return CType(Me(Me.tabledtFutherParameters.BusAdressColumn),Byte)
            End Get
            Set
                Me(Me.tabledtFutherParameters.BusAdressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SubAdress() As Byte
            Get
                Return CType(Me(Me.tabledtFutherParameters.SubAdressColumn),Byte)
            End Get
            Set
                Me(Me.tabledtFutherParameters.SubAdressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zcol1() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.Zcol1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte Zcol1 in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.Zcol1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property V() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.VColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte V in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.VColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property z1() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.z1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte z1 in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.z1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property z2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.z2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte z2 in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.z2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property h_min() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.h_minColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte h_min in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.h_minColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sigma_h() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.sigma_hColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte sigma_h in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.sigma_hColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sigma_w() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.sigma_wColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte sigma_w in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.sigma_wColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IN_PARMAX() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.IN_PARMAXColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte IN_PARMAX in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.IN_PARMAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IN_WEIGHTFLAG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.IN_WEIGHTFLAGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte IN_WEIGHTFLAG in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.IN_WEIGHTFLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IN_MAXOPTIT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.IN_MAXOPTITColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte IN_MAXOPTIT in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.IN_MAXOPTITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property W_DEV() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.W_DEVColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte W_DEV in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.W_DEVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property wtheta() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.wthetaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte wtheta in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.wthetaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property wk() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.wkColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte wk in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.wkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property maxn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.maxnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte maxn in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.maxnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ngs() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.ngsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte ngs in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.ngsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mings() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.mingsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte mings in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.mingsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property issed() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.issedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte issed in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.issedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LM_maxfun() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.LM_maxfunColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LM_maxfun in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.LM_maxfunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LM_Maxiter() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.LM_MaxiterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LM_Maxiter in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.LM_MaxiterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LM_reltol() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.LM_reltolColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LM_reltol in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.LM_reltolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LM_abstol() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.LM_abstolColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte LM_abstol in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.LM_abstolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property INTERPOL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.INTERPOLColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte INTERPOL in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.INTERPOLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NDEG() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.NDEGColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte NDEG in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.NDEGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property nbt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtFutherParameters.nbtColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Der Wert für Spalte nbt in Tabelle dtFutherParameters ist DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFutherParameters.nbtColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
