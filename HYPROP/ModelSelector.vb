''' <summary>
''' Lists the hydraulic models that can be fitted and their parameters.
''' </summary>
''' <remarks>
''' A model code reads ABCD:
''' A (thousands) the family: 1 van Genuchten m = 1-1/n, 2 Kosugi, 3 van Genuchten m,n free,
''' 4 Brooks-Corey, 5 Fredlund-Xing with its correction function C(h), 6 Fredlund-Xing;
''' B (hundreds) 1 unimodal, 2 bimodal (a second pore system weighted by w2; 0 for 4000 and 5000);
''' CD 00 capillary water only, 11 capillary plus non-capillary (adsorbed) water that reaches zero
''' at pF_dry, with a film conductivity part weighted by omega.
''' Conductivity is Mualem's with Ks and tau throughout. Parameter IDs are 1-based and give the
''' position in IFFIT, IN_PARVECINI, LOWBON and UPBON, in the order of IdOrder: the chart ranges
''' read th_s at 4, Ks at 5 and pF_dry at 7, so a model without th_r or pF_dry holds a
''' DummyParameter there (not fitted, no grid row). The grids list the retention parameters (th_r,
''' th_s, alpha|hm, n|sigma|lambda, [m], [w2, alpha2|hm2, n2|sigma2, [m2]], [pF_dry], [hr]), then
''' Ks, tau, [omega]. The native fitting library uses the same IDs. pF_dry is held as a suction in
''' cm (10^pF), as the parameter grids expect. Description, Source and Attributes hold one text per
''' language: index 0 German, 1 English.
''' </remarks>
Public Class ModelSelector

    ''' <summary>Parameter names in ID order (ID = index + 1); the first seven positions are fixed.</summary>
    Private Shared ReadOnly IdOrder() As String = {"alpha|hm", "n|sigma|lambda", "th_r", "th_s", "Ks", "tau", "pF_dry", "w2", "alpha2|hm2", "n2|sigma2", "m", "m2", "hr", "omega"}

    ''' <summary>Model codes in the order of the model grid.</summary>
    Public Shared ReadOnly Codes() As Integer = {4000, 5000, 6111, 6211, 2100, 2111, 2200, 2211, 1100, 1111, 1200, 1211, 3100, 3111, 3200, 3211}

    Private _SelectedModel As Model

    Public Property SelectedModel() As Model
        Get
            Return _SelectedModel
        End Get
        Set(ByVal value As Model)
            _SelectedModel = value
        End Set
    End Property

    Public Class Parameter
        Public ID As Integer
        Public ParameterName As String
        Public Description() As String
        ''' <summary>True when the parameter is fitted.</summary>
        Public Checked As Boolean
        Public Value As Double
        Public DefaultValue As Double
        ''' <summary>Allowed range.</summary>
        Public Minimum As Double
        Public Maximum As Double
        ''' <summary>Default fitting bounds (LOWBON, UPBON).</summary>
        Public MinimumValue As Double
        Public MaximumValue As Double
        Public Unit As String
        Public PossibleUnits() As String
    End Class

    Public Class Model
        Public k As String
        Public Code As Integer
        Public Description() As String
        Public Source() As String
        Public Attributes() As String
        Public RetentionModelParameter() As Parameter
        Public ConductivityModelParameter() As Parameter
        ''' <summary>Placeholders counted in IN_PARMAX at the fixed positions a model doesn't use.</summary>
        Public DummyParameter() As Parameter
    End Class

    ''' <summary>
    ''' Returns a new instance of the model with this code and makes it the selected model; a
    ''' model whose Code is 0 (and k Nothing) when no model has the code.
    ''' </summary>
    Public Function SelectModel(ByVal code As Integer) As Model
        If Array.IndexOf(Codes, code) < 0 Then
            Return New Model With {.Code = 0, .Description = New String() {"", ""}, .Source = New String() {"", ""}, .Attributes = New String() {"", ""},
                                   .RetentionModelParameter = New Parameter() {}, .ConductivityModelParameter = New Parameter() {}}
        End If
        _SelectedModel = Build(code)
        Return _SelectedModel
    End Function

    ''' <summary>
    ''' Accepts a code as text, a model name or a description in either language.
    ''' </summary>
    Public Function SelectModel(ByVal code As String) As Model
        Dim number As Integer
        If code Is Nothing Then Return SelectModel(0)
        code = code.Trim
        If Integer.TryParse(code, number) Then Return SelectModel(number)
        For Each c As Integer In Codes
            Dim m As Model = Build(c)
            If String.Equals(m.k, code, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(m.Description(0), code, StringComparison.OrdinalIgnoreCase) OrElse
               String.Equals(m.Description(1), code, StringComparison.OrdinalIgnoreCase) Then
                Return SelectModel(c)
            End If
        Next
        Return SelectModel(0)
    End Function

    Private Shared Function Build(ByVal code As Integer) As Model
        Dim family As Integer = code \ 1000
        Dim bimodal As Boolean = (code \ 100) Mod 10 = 2
        Dim film As Boolean = code Mod 100 = 11
        Dim hasM As Boolean = family = 3 OrElse family = 5 OrElse family = 6
        Dim ret As New List(Of Parameter)
        Dim con As New List(Of Parameter)
        Dim m As New Model
        m.Code = code

        If family <> 5 Then
            If film Then
                ret.Add(P("th_r", "Wassergehalt des nicht-kapillaren (adsorbierten) Anteils", "water content of the non-capillary (adsorbed) part", True, 0.05, 0, 1, 0, 0.5, "cm³/cm³"))
            Else
                ret.Add(P("th_r", "Residualwassergehalt", "residual water content", True, 0.05, 0, 1, 0, 0.5, "cm³/cm³"))
            End If
        End If
        ret.Add(P("th_s", "Sättigungswassergehalt", "saturated water content", True, 0.45, 0, 1, 0.05, 0.95, "cm³/cm³"))
        AddShape(ret, family, hasM, "", "", "", 1)
        If bimodal Then
            ret.Add(P("w2", "Gewicht der zweiten Porenklasse", "weight of the second pore system", True, 0.2, 0, 1, 0, 1, "-"))
            AddShape(ret, family, hasM, "2", " der zweiten Porenklasse", " of the second pore system", 2)
        End If
        If film Then
            ret.Add(P("pF_dry", "pF, bei dem der Wassergehalt null wird", "pF at which the water content reaches zero", False, 10 ^ 6.8, 100000.0, 100000000.0, 1000000.0, 10000000.0, "pF"))
        End If
        If family = 5 Then
            ret.Add(P("hr", "Residualsaugspannung der Korrekturfunktion C(h)", "residual suction of the correction function C(h)", False, 15000, 1, 10000000.0, 100, 1000000.0, "cm"))
        End If

        con.Add(P("Ks", "gesättigte hydraulische Leitfähigkeit", "saturated hydraulic conductivity", True, 10, 0, 1000000.0, 0.0001, 10000, "cm/d"))
        con.Add(P("tau", "Tortuositäts- und Konnektivitätsparameter", "tortuosity and connectivity parameter", True, 0.5, -10, 20, -2, 10, "-"))
        If film Then
            con.Add(P("omega", "Gewicht der Filmleitfähigkeit", "weight of the film (non-capillary) conductivity", True, 0.00001, 0, 1, 0.0000000001, 0.1, "-"))
        End If

        Dim id As Integer = 0
        Dim dummies As New List(Of Parameter)
        For Each names As String In IdOrder
            Dim par As Parameter = ret.Concat(con).FirstOrDefault(Function(x) Array.IndexOf(names.Split("|"c), x.ParameterName) >= 0)
            If par IsNot Nothing Then
                id += 1
                par.ID = id
            ElseIf id < 7 Then
                id += 1
                dummies.Add(New Parameter With {.ID = id, .ParameterName = names, .Value = Double.NaN, .DefaultValue = Double.NaN})
            End If
        Next
        m.RetentionModelParameter = ret.ToArray
        m.ConductivityModelParameter = con.ToArray
        m.DummyParameter = If(dummies.Count = 0, Nothing, dummies.ToArray)

        Dim name As String
        Dim source As String
        Dim formula As String
        Select Case family
            Case 1
                name = "van Genuchten m=1-1/n"
                source = "van Genuchten (1980); Mualem (1976)"
                formula = "Se = [1 + (alpha h)^n]^(-m), m = 1 - 1/n; K = Ks Se^tau [1 - (1 - Se^(1/m))^m]^2"
            Case 2
                name = "Kosugi"
                source = "Kosugi (1996); Mualem (1976)"
                formula = "Se = Q[ln(h/hm)/sigma]; K = Ks Se^tau {Q[ln(h/hm)/sigma + sigma]}^2"
            Case 3
                name = "van Genuchten m,n free"
                source = "van Genuchten (1980); Mualem (1976)"
                formula = "Se = [1 + (alpha h)^n]^(-m); K = Ks Se^tau [I(Se^(1/m); m + 1/n, 1 - 1/n)]^2"
            Case 4
                name = "Brooks-Corey"
                source = "Brooks and Corey (1964); Mualem (1976)"
                formula = "Se = (alpha h)^(-lambda) for alpha h > 1, else 1; K = Ks Se^(tau + 2 + 2/lambda)"
            Case Else
                name = If(family = 5, "Fredlund-Xing C(h)", "Fredlund-Xing")
                source = "Fredlund and Xing (1994); Mualem (1976)"
                formula = "Se = [ln(e + (alpha h)^n)]^(-m); K = Ks Se^tau [integral of dSe/h from 0 to Se, normalised]^2"
        End Select
        If family = 5 Then
            formula = "theta = th_s C(h) [ln(e + (alpha h)^n)]^(-m), C(h) = 1 - ln(1 + h/hr)/ln(1 + 10^7 cm/hr); " & formula
        ElseIf film Then
            formula = "theta = (th_s - th_r) (Se - Se(h0))/(1 - Se(h0)) + th_r Snc, h0 = 10^pF_dry; K = (1 - omega) Kcap + omega Ks (h0/ha)^(-1.5 (1 - Snc)); " & formula
        Else
            formula = "theta = th_r + (th_s - th_r) Se; " & formula
        End If
        If bimodal Then
            source &= "; Durner (1994)"
            formula &= "; bimodal: Se = (1 - w2) Se1 + w2 Se2"
        End If
        If film Then source &= "; non-capillary part: adsorbed water falling log-linearly to zero at pF_dry, film conductivity"

        Dim de As String = If(bimodal, "bimodal", "unimodal")
        Dim en As String = de
        m.k = name & " " & de
        If film Then
            de &= ", Kapillar- und Adsorptionswasser mit Filmleitfähigkeit"
            en &= ", capillary and adsorbed water with film conductivity"
            m.k &= " + non-capillary"
        Else
            de &= ", nur Kapillarwasser"
            en &= ", capillary water only"
        End If
        m.Description = New String() {name & ", " & de, name & ", " & en}
        m.Source = New String() {source, source}
        m.Attributes = New String() {ret.Count & " Retentions- und " & con.Count & " Leitfähigkeitsparameter; h Saugspannung in cm; " & formula,
                                     ret.Count & " retention and " & con.Count & " conductivity parameters; h suction in cm; " & formula}
        Return m
    End Function

    ''' <summary>
    ''' Adds the shape parameters of one pore system: alpha, n (and m) or hm, sigma or alpha, lambda.
    ''' </summary>
    Private Shared Sub AddShape(ByVal list As List(Of Parameter), ByVal family As Integer, ByVal hasM As Boolean, ByVal suffix As String, ByVal de As String, ByVal en As String, ByVal mode As Integer)
        Select Case family
            Case 2
                list.Add(P("hm" & suffix, "Median der Porensaugspannung" & de, "median suction of the pore-size distribution" & en, True, If(mode = 1, 100, 5000), 0, 100000000.0, 1, 1000000.0, "cm"))
                list.Add(P("sigma" & suffix, "Standardabweichung von ln h" & de, "standard deviation of ln h" & en, True, 1.5, 0, 10, 0.1, 5, "-"))
            Case 4
                list.Add(P("alpha", "Kehrwert des Lufteintrittswerts", "inverse of the air-entry suction", True, 0.02, 0, 100, 0.00001, 1, "1/cm"))
                list.Add(P("lambda", "Porengrößenindex", "pore-size distribution index", True, 0.5, 0, 20, 0.01, 10, "-"))
            Case Else
                list.Add(P("alpha" & suffix, "Formparameter, Kehrwert einer Lufteintrittssaugspannung" & de, "shape parameter, inverse of an air-entry suction" & en, True, If(mode = 1, 0.02, 0.002), 0, 100, 0.00001, 1, "1/cm"))
                list.Add(P("n" & suffix, "Formparameter der Porengrößenverteilung" & de, "shape parameter of the pore-size distribution" & en, True, If(mode = 1, 1.6, 1.5), 1, 20, 1.01, 10, "-"))
                If hasM Then
                    list.Add(P("m" & suffix, "Formparameter m" & de, "shape parameter m" & en, True, If(family = 3, 0.4, 1), 0, 20, 0.01, 5, "-"))
                End If
        End Select
    End Sub

    Private Shared Function P(ByVal name As String, ByVal de As String, ByVal en As String, ByVal fitted As Boolean, ByVal def As Double,
                              ByVal min As Double, ByVal max As Double, ByVal minValue As Double, ByVal maxValue As Double, ByVal unit As String) As Parameter
        Return New Parameter With {.ParameterName = name, .Description = New String() {de, en}, .Checked = fitted, .Value = def, .DefaultValue = def,
                                   .Minimum = min, .Maximum = max, .MinimumValue = minValue, .MaximumValue = maxValue, .Unit = unit, .PossibleUnits = New String() {unit}}
    End Function

End Class
