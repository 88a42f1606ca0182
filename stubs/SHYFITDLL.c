/* Stand-in for the native SHYFITDLL.dll (entry FortranCall): weighted least-squares fit of the hydraulic models listed by ModelSelector. */
/*
 * Build: gcc -shared -fPIC -O2 -o libSHYFITDLL.so stubs/SHYFITDLL.c -lm
 *
 * Arguments as declared in Calculation.vb (all by reference, arrays by their first element,
 * 2-D arrays row-major). Heads in EVATH/EVAK are pressure heads in cm (negative); the models
 * work with the suction h = |head|. K is in cm/d and is fitted as log10 K.
 *
 * Model codes (the same reading as ModelSelector.vb):
 *   thousands  1 van Genuchten m = 1-1/n, 2 Kosugi, 3 van Genuchten m,n free, 4 Brooks-Corey,
 *              5 Fredlund-Xing with its correction C(h) (parameter hr), 6 Fredlund-Xing
 *   hundreds   1 unimodal, 2 bimodal (second mode weighted by w2)
 *   last two   00 capillary water only; 11 capillary plus non-capillary (adsorbed) water that
 *              reaches zero at h0 = 10^pF_dry, with a film conductivity part weighted by omega
 * Parameter positions (IDs of ModelSelector): alpha|hm, n|sigma|lambda, th_r, th_s, Ks, tau,
 *   pF_dry as head h0 in cm, then [w2, alpha2|hm2, n2|sigma2], [m], [m2], [hr], [omega]. Code 5000
 *   has no th_r and the models without the 11 variant no pF_dry: their positions are unused.
 * Conductivity: Mualem, K = Ks * S^tau * (J(h)/J(0))^2 with J(h) = integral of dS/h from
 * saturation 0 to S(h); closed forms for van Genuchten m = 1-1/n, Kosugi and Brooks-Corey, a
 * numerical integral (log-spaced table) for van Genuchten m free and Fredlund-Xing. Bimodal:
 * S and J are the w2-weighted sums of the modes. Code 5000 uses J of the Fredlund-Xing term
 * without C(h). Variants 11:
 *   theta = (th_s - th_r) * Scap* + th_r * Snc,  Scap* = (S - S(h0)) / (1 - S(h0))
 *   Snc   = smoothed linear decrease in log10 h from 1 at ha to 0 at h0 (ha = 1/alpha or hm
 *           of the coarsest mode)
 *   K     = Ks * ((1 - omega) * Scap*^tau * ((J - J(h0)) / (J(0) - J(h0)))^2
 *                 + omega * (h0/ha)^(-1.5 * (1 - Snc)))
 *
 * Fit: Levenberg-Marquardt on the parameters with IFFIT = 1, within LOWBON..UPBON (wide
 * positive ranges in log space, steps clamped to the bounds, bound-held parameters frozen),
 * started from IN_PARVECINI where it is a number inside the bounds, else from a guess drawn
 * from the data, plus SCEPAR(1) quasi-random starts; the best start points are refined.
 * Objective: sum of w * (theta - theta_model)^2 + sum of w * (log10 K - log10 K_model)^2 with the
 * row weights of EVATH/EVAK (column 2, already holding wtheta/wk). IN_WEIGHTFLAG 0: each row
 * weight also scaled by the pF spacing to its neighbours in its class; 1: as 0, class weights
 * replaced after a first fit by 1/(mean squared residual of the class), then refitted; 2: the
 * row weights as given. Height (sample height), Fitinfo and IN_UNCERTFLAG(0) are not used.
 * LMINTPAR = {max evaluations, max iterations}, LMFLOATPAR = {relative, absolute tolerance}.
 *
 * Outputs: PARVEC (all parameters), HYDF (IN_ANZ_HYDF x 4: h cm rising over PFBOUNS, theta,
 * K cm/d, capacity -dtheta/dh 1/cm), PARUNCERT (IN_PARMAX x 3: 95 % lower, estimate, upper;
 * from the Jacobian, symmetric in the fitted (log or linear) scale), OUTKORR (correlation of
 * the fitted parameters in the order of the parameter grids), AUTFUNCUNCERT (101 x 7: pF, theta, theta 95 % low/high,
 * log10 K, log10 K 95 % low/high; delta method), STATARR(15): RMSE_TH, RMSE_K, WSSQTH, WSSQK,
 * WSSQ, SSQTH, SSQK, RSQUARETH, RSQUAREK, ETH, EK (mean residual measured - model), AIC, AICc,
 * BIC, KIC (from the weighted SSQ, k = number of fitted parameters).
 */
#include <math.h>
#include <stdlib.h>
#include <string.h>

#define MAXP 20
#define NT 2000
#define U0 (-18.420680743952367) /* ln 1e-8 cm */
#define U1 (23.025850929940457)  /* ln 1e10 cm */
#define LNFLOOR (-700.0)

typedef struct {
    int fam, modes, ext, np;
    int thr, ths, a[2], n[2], m[2], w2, h0, hr, ks, tau, om;
    int grid[MAXP], ng; /* used positions in the order of the parameter grids */
} Layout;

typedef struct {
    const Layout *L;
    double p[MAXP];
    double w[2];
    double J0, Sh0, Jh0, xa, x0, lnh0ha;
    double tab[2][NT + 1], tail[2];
    int hastab[2];
} Model;

static int layout(int code, Layout *L)
{
    int i = 0, hasm;
    memset(L, 0, sizeof(*L));
    L->fam = code / 1000;
    L->modes = (code / 100) % 10 == 2 ? 2 : 1;
    L->ext = code % 100 == 11;
    switch (code) {
    case 1100: case 1111: case 1200: case 1211: case 2100: case 2111: case 2200: case 2211:
    case 3100: case 3111: case 3200: case 3211: case 4000: case 5000: case 6111: case 6211:
        break;
    default:
        return 0;
    }
    hasm = L->fam == 3 || L->fam == 5 || L->fam == 6;
    L->a[0] = 0; L->n[0] = 1;
    L->thr = L->fam == 5 ? -1 : 2;
    L->ths = 3; L->ks = 4; L->tau = 5;
    L->h0 = L->ext ? 6 : -1;
    i = 7;
    L->w2 = -1; L->a[1] = L->n[1] = L->m[1] = -1;
    if (L->modes == 2) {
        L->w2 = i++; L->a[1] = i++; L->n[1] = i++;
    }
    L->m[0] = hasm ? i++ : -1;
    if (L->modes == 2) L->m[1] = hasm ? i++ : -1;
    L->hr = L->fam == 5 ? i++ : -1;
    L->om = L->ext ? i++ : -1;
    L->np = i;
    {
        int g[] = {L->thr, L->ths, L->a[0], L->n[0], L->m[0], L->w2, L->a[1], L->n[1], L->m[1], L->h0, L->hr, L->ks, L->tau, L->om}, k;
        for (k = 0; k < 14; k++)
            if (g[k] >= 0) L->grid[L->ng++] = g[k];
    }
    return 1;
}

/* ---------- single mode: saturation S(h) and Mualem integral J(h) ---------- */

static double Qn(double x) { return 0.5 * erfc(x / M_SQRT2); }

/* integrand exp(-u) * (-dS/du) of the table modes (van Genuchten m free, Fredlund-Xing) */
static double tabint(int fam, double al, double n, double m, double u)
{
    double h = exp(u), z = pow(al * h, n);
    if (fam == 3)
        return m * n * z * exp((-m - 1.0) * log1p(z)) / h;
    return m * n * z * pow(log(M_E + z), -m - 1.0) / ((M_E + z) * h);
}

static double mode_S(const Model *M, int k, double h)
{
    const Layout *L = M->L;
    double a = M->p[L->a[k]], n = M->p[L->n[k]], z;
    if (h <= 0) return 1.0;
    switch (L->fam) {
    case 1: return exp(-(1.0 - 1.0 / n) * log1p(pow(a * h, n)));
    case 2: return Qn(log(h / a) / n);
    case 3: return exp(-M->p[L->m[k]] * log1p(pow(a * h, n)));
    case 4: return a * h <= 1.0 ? 1.0 : pow(a * h, -n);
    default:
        z = pow(a * h, n);
        return pow(log(M_E + z), -M->p[L->m[k]]);
    }
}

static double mode_J(const Model *M, int k, double h)
{
    const Layout *L = M->L;
    double a = M->p[L->a[k]], n = M->p[L->n[k]], m, z, u, f;
    int i;
    switch (L->fam) {
    case 1:
        m = 1.0 - 1.0 / n;
        if (h <= 0) return a;
        z = pow(a * h, n);
        return -a * expm1(-m * log1p(1.0 / z));
    case 2:
        if (h <= 0) return exp(0.5 * n * n) / a;
        return exp(0.5 * n * n) / a * Qn(log(h / a) / n + n);
    case 4:
        return a * n / (n + 1.0) * pow(mode_S(M, k, h), 1.0 + 1.0 / n);
    default:
        if (h <= 0) return M->tab[k][0] + M->tail[k];
        u = log(h);
        if (u <= U0) return M->tab[k][0] + M->tail[k] * (1.0 - exp(fmax(n - 1.0, 1e-3) * (u - U0)));
        if (u >= U1) return 0.0;
        f = (u - U0) / (U1 - U0) * NT;
        i = (int)f;
        if (i >= NT) return M->tab[k][NT];
        f -= i;
        return M->tab[k][i] * (1.0 - f) + M->tab[k][i + 1] * f;
    }
}

static double S_cap(const Model *M, double h)
{
    double s = M->w[0] * mode_S(M, 0, h);
    if (M->L->modes == 2) s += M->w[1] * mode_S(M, 1, h);
    return s;
}

static double J_cap(const Model *M, double h)
{
    double j = M->w[0] * mode_J(M, 0, h);
    if (M->L->modes == 2) j += M->w[1] * mode_J(M, 1, h);
    return j;
}

static void model_init(Model *M, const Layout *L, const double *p)
{
    int k, i;
    double du = (U1 - U0) / NT;
    memset(M, 0, sizeof(*M));
    M->L = L;
    memcpy(M->p, p, sizeof(double) * L->np);
    M->w[0] = L->modes == 2 ? 1.0 - p[L->w2] : 1.0;
    M->w[1] = L->modes == 2 ? p[L->w2] : 0.0;
    for (k = 0; k < L->modes; k++) {
        if (L->fam != 3 && L->fam != 5 && L->fam != 6) continue;
        double a = p[L->a[k]], n = p[L->n[k]], m = p[L->m[k]], g1, g0;
        M->hastab[k] = 1;
        M->tab[k][NT] = 0.0;
        g1 = tabint(L->fam, a, n, m, U1);
        for (i = NT - 1; i >= 0; i--) {
            g0 = tabint(L->fam, a, n, m, U0 + i * du);
            M->tab[k][i] = M->tab[k][i + 1] + 0.5 * (g0 + g1) * du;
            g1 = g0;
        }
        /* below 1e-8 cm the integrand falls like h^(n-1) */
        M->tail[k] = g1 / fmax(n - 1.0, 1e-3);
    }
    M->J0 = J_cap(M, 0.0);
    if (L->ext) {
        double h0 = p[L->h0], ha = 0;
        for (k = 0; k < L->modes; k++) {
            double hk = L->fam == 2 ? p[L->a[k]] : 1.0 / p[L->a[k]];
            if (k == 0 || hk < ha) ha = hk;
        }
        M->x0 = log10(h0);
        M->xa = log10(ha);
        if (M->xa > M->x0 - 0.5) M->xa = M->x0 - 0.5;
        M->lnh0ha = (M->x0 - M->xa) * M_LN10;
        M->Sh0 = S_cap(M, h0);
        M->Jh0 = J_cap(M, h0);
    }
}

static double softplus(double t)
{
    const double b = 0.1;
    return t / b > 30 ? t : b * log1p(exp(t / b));
}

static double S_nc(const Model *M, double h)
{
    double x, s;
    if (h <= 0) return 1.0;
    x = log10(h);
    s = 1.0 - (softplus(x - M->xa) - softplus(x - M->x0)) / (M->x0 - M->xa);
    return s < 0 ? 0 : s > 1 ? 1 : s;
}

static double fx_C(const Model *M, double h)
{
    double hr = M->p[M->L->hr], c;
    if (h <= 0) return 1.0;
    c = 1.0 - log1p(h / hr) / log1p(1e7 / hr);
    return c < 0 ? 0 : c;
}

static double theta_h(const Model *M, double h)
{
    const Layout *L = M->L;
    double s = S_cap(M, h);
    if (L->fam == 5) return M->p[L->ths] * fx_C(M, h) * s;
    if (L->ext) {
        double sc = (s - M->Sh0) / (1.0 - M->Sh0);
        if (sc < 0 || h >= M->p[L->h0]) sc = 0;
        return (M->p[L->ths] - M->p[L->thr]) * sc + M->p[L->thr] * S_nc(M, h);
    }
    return M->p[L->thr] + (M->p[L->ths] - M->p[L->thr]) * s;
}

static double lnsafe(double x) { return x > 0 ? fmax(log(x), LNFLOOR) : LNFLOOR; }

/* natural log of K(h) in cm/d */
static double lnK_h(const Model *M, double h)
{
    const Layout *L = M->L;
    double s = S_cap(M, h), j = J_cap(M, h), tau = M->p[L->tau], lk;
    if (L->fam == 5)
        lk = tau * lnsafe(fx_C(M, h) * s) + 2.0 * lnsafe(j / M->J0);
    else if (L->ext) {
        double om = M->p[L->om], sc, r, a, b;
        sc = (s - M->Sh0) / (1.0 - M->Sh0);
        r = (j - M->Jh0) / (M->J0 - M->Jh0);
        if (h >= M->p[L->h0]) sc = r = 0;
        a = (sc > 0 && r > 0 && om < 1) ? log1p(-om) + tau * lnsafe(sc) + 2.0 * lnsafe(r) : LNFLOOR;
        b = om > 0 ? log(om) - 1.5 * (1.0 - S_nc(M, h)) * M->lnh0ha : LNFLOOR;
        lk = a > b ? a + log1p(exp(b - a)) : b + log1p(exp(a - b));
    } else
        lk = tau * lnsafe(s) + 2.0 * lnsafe(j / M->J0);
    lk += lnsafe(M->p[L->ks]);
    return fmax(lk, LNFLOOR);
}

static double capacity(const Model *M, double h)
{
    const double d = 1e-4;
    double c;
    if (h <= 0) return 0.0;
    c = (theta_h(M, h * exp(-d)) - theta_h(M, h * exp(d))) / (h * (exp(d) - exp(-d)));
    return c > 0 ? c : 0.0;
}

/* ---------- data and least squares ---------- */

typedef struct {
    int n, nth;        /* points; the first nth are retention points */
    double *h, *y, *w; /* suction cm, theta or log10 K, weight */
} Data;

typedef struct {
    const Layout *L;
    const Data *D;
    double pfull[MAXP];
    int nf, idx[MAXP], lg[MAXP];
    double lo[MAXP], hi[MAXP]; /* bounds in the fitted scale */
    int nfev, maxfev;
} Fit;

static void to_full(const Fit *F, const double *t, double *p)
{
    int j;
    memcpy(p, F->pfull, sizeof(double) * F->L->np);
    for (j = 0; j < F->nf; j++) p[F->idx[j]] = F->lg[j] ? exp(t[j]) : t[j];
}

static double model_y(const Model *M, const Data *D, int i)
{
    return i < D->nth ? theta_h(M, D->h[i]) : lnK_h(M, D->h[i]) / M_LN10;
}

/* weighted residuals sqrt(w) * (y - f); returns their sum of squares */
static double resid(Fit *F, const double *t, double *r)
{
    static Model M;
    double p[MAXP], s = 0;
    int i;
    to_full(F, t, p);
    model_init(&M, F->L, p);
    F->nfev++;
    for (i = 0; i < F->D->n; i++) {
        double e = sqrt(F->D->w[i]) * (F->D->y[i] - model_y(&M, F->D, i));
        if (!isfinite(e)) e = 1e10;
        r[i] = e;
        s += e * e;
    }
    return s;
}

static double stepsize(const Fit *F, const double *t, int j)
{
    return 1.5e-8 * fmax(fabs(t[j]), fmax(1e-3 * (F->hi[j] - F->lo[j]), 1e-6));
}

/* Jacobian d r / d t (n x nf, row-major) */
static void jacobian(Fit *F, const double *t, const double *r, double *J)
{
    double tt[MAXP], *r2 = malloc(sizeof(double) * F->D->n);
    int i, j;
    for (j = 0; j < F->nf; j++) {
        double hs = stepsize(F, t, j);
        memcpy(tt, t, sizeof(double) * F->nf);
        if (tt[j] + hs > F->hi[j]) hs = -hs;
        tt[j] += hs;
        resid(F, tt, r2);
        for (i = 0; i < F->D->n; i++) J[i * F->nf + j] = (r2[i] - r[i]) / hs;
    }
    free(r2);
}

/* solves A x = b (n x n) by Gauss elimination with partial pivoting; 0 if singular */
static int solve(int n, double *A, double *b)
{
    int i, j, k, piv;
    for (k = 0; k < n; k++) {
        piv = k;
        for (i = k + 1; i < n; i++)
            if (fabs(A[i * n + k]) > fabs(A[piv * n + k])) piv = i;
        if (fabs(A[piv * n + k]) < 1e-300) return 0;
        if (piv != k) {
            for (j = 0; j < n; j++) { double x = A[k * n + j]; A[k * n + j] = A[piv * n + j]; A[piv * n + j] = x; }
            { double x = b[k]; b[k] = b[piv]; b[piv] = x; }
        }
        for (i = k + 1; i < n; i++) {
            double f = A[i * n + k] / A[k * n + k];
            for (j = k; j < n; j++) A[i * n + j] -= f * A[k * n + j];
            b[i] -= f * b[k];
        }
    }
    for (i = n - 1; i >= 0; i--) {
        for (j = i + 1; j < n; j++) b[i] -= A[i * n + j] * b[j];
        b[i] /= A[i * n + i];
    }
    return 1;
}

/* Levenberg-Marquardt from t (updated in place); returns the final sum of squares */
static double levmar(Fit *F, double *t, int maxit, double rtol, double atol)
{
    int n = F->D->n, nf = F->nf, it, i, j, k;
    double *r = malloc(sizeof(double) * n), *rn = malloc(sizeof(double) * n);
    double *J = malloc(sizeof(double) * n * (nf ? nf : 1));
    double A[MAXP * MAXP], g[MAXP], M[MAXP * MAXP], x[MAXP], tn[MAXP], lam = 1e-3, ssq, sn;
    int fr[MAXP], nfr;
    ssq = resid(F, t, r);
    for (it = 0; it < maxit && nf > 0 && F->nfev < F->maxfev; it++) {
        int accepted = 0;
        jacobian(F, t, r, J);
        for (j = 0; j < nf; j++) {
            g[j] = 0;
            for (i = 0; i < n; i++) g[j] += J[i * nf + j] * r[i];
            for (k = 0; k < nf; k++) {
                double s = 0;
                for (i = 0; i < n; i++) s += J[i * nf + j] * J[i * nf + k];
                A[j * nf + k] = s;
            }
        }
        /* parameters held at a bound by the gradient stay fixed in this iteration */
        nfr = 0;
        for (j = 0; j < nf; j++) {
            int atlo = t[j] <= F->lo[j] + 1e-12 * fmax(1, fabs(F->lo[j])), athi = t[j] >= F->hi[j] - 1e-12 * fmax(1, fabs(F->hi[j]));
            if ((atlo && g[j] > 0) || (athi && g[j] < 0)) continue;
            fr[nfr++] = j;
        }
        if (nfr == 0) break;
        while (F->nfev < F->maxfev) {
            double dmax = 0;
            for (j = 0; j < nfr; j++) dmax = fmax(dmax, A[fr[j] * nf + fr[j]]);
            for (j = 0; j < nfr; j++) {
                for (k = 0; k < nfr; k++) M[j * nfr + k] = A[fr[j] * nf + fr[k]];
                M[j * nfr + j] += lam * fmax(A[fr[j] * nf + fr[j]], 1e-12 * dmax + 1e-300);
                x[j] = -g[fr[j]];
            }
            memcpy(tn, t, sizeof(double) * nf);
            if (solve(nfr, M, x))
                for (j = 0; j < nfr; j++) {
                    int q = fr[j];
                    tn[q] = fmin(fmax(t[q] + x[j], F->lo[q]), F->hi[q]);
                }
            sn = resid(F, tn, rn);
            if (sn < ssq) {
                double dec = ssq - sn;
                memcpy(t, tn, sizeof(double) * nf);
                memcpy(r, rn, sizeof(double) * n);
                ssq = sn;
                lam = fmax(lam / 3.0, 1e-12);
                accepted = 1;
                if (dec <= rtol * ssq + atol) it = maxit;
                break;
            }
            lam *= 4.0;
            if (lam > 1e12) { it = maxit; break; }
        }
        if (!accepted && F->nfev >= F->maxfev) break;
    }
    free(r); free(rn); free(J);
    return ssq;
}

/* inverts the symmetric n x n matrix A in place (Gauss-Jordan); 0 if singular */
static int invert(int n, double *A)
{
    double *B = malloc(sizeof(double) * n * n), *c = malloc(sizeof(double) * n);
    int i, j, ok = 1;
    for (j = 0; j < n && ok; j++) {
        double *W = malloc(sizeof(double) * n * n);
        memcpy(W, A, sizeof(double) * n * n);
        for (i = 0; i < n; i++) c[i] = i == j;
        ok = solve(n, W, c);
        for (i = 0; i < n; i++) B[i * n + j] = c[i];
        free(W);
    }
    if (ok) memcpy(A, B, sizeof(double) * n * n);
    free(B); free(c);
    return ok;
}

/* two-sided 95 % quantile of Student's t (Cornish-Fisher series) */
static double tq975(double v)
{
    double z = 1.959963984540054, z3 = z * z * z, z5 = z3 * z * z, z7 = z5 * z * z, z9 = z7 * z * z;
    if (v < 1) v = 1;
    return z + (z3 + z) / (4 * v) + (5 * z5 + 16 * z3 + 3 * z) / (96 * v * v)
           + (3 * z7 + 19 * z5 + 17 * z3 - 15 * z) / (384 * v * v * v)
           + (79 * z9 + 776 * z7 + 1482 * z5 - 1920 * z3 - 945 * z) / (92160 * v * v * v * v);
}

static unsigned long rng_state = 12345;
static double rnd(void)
{
    rng_state = rng_state * 6364136223846793005UL + 1442695040888963407UL;
    return (double)(rng_state >> 11) / 9007199254740992.0;
}

/* starting value of parameter q from the data when none is given */
static double guess(const Layout *L, const Data *D, int q)
{
    double thmax = -1, thmin = 2, hmid = 100, kmax = -1e300, tmid;
    int i, best = -1;
    for (i = 0; i < D->nth; i++) {
        thmax = fmax(thmax, D->y[i]);
        thmin = fmin(thmin, D->y[i]);
    }
    for (i = D->nth; i < D->n; i++) kmax = fmax(kmax, D->y[i]);
    if (thmax < 0) { thmax = 0.45; thmin = 0.1; }
    tmid = 0.5 * (thmax + thmin);
    for (i = 0; i < D->nth; i++)
        if (D->h[i] > 0 && (best < 0 || fabs(D->y[i] - tmid) < fabs(D->y[best] - tmid))) best = i;
    if (best >= 0) hmid = D->h[best];
    if (q == L->thr) return fmax(0.0, 0.5 * thmin);
    if (q == L->ths) return thmax;
    if (q == L->a[0]) return L->fam == 2 ? hmid : 2.0 / hmid;
    if (q == L->a[1]) return L->fam == 2 ? 30 * hmid : 1.0 / (15 * hmid);
    if (q == L->n[0] || q == L->n[1]) return L->fam == 2 ? 1.5 : L->fam == 4 ? 0.4 : 1.5;
    if (q == L->m[0] || q == L->m[1]) return 0.35;
    if (q == L->w2) return 0.3;
    if (q == L->h0) return pow(10, 6.8);
    if (q == L->hr) return 15000;
    if (q == L->ks) return kmax > -1e300 ? 3 * pow(10, kmax) : 10;
    if (q == L->tau) return 0.5;
    if (q == L->om) return 1e-5;
    return 0;
}

/* multiplies each row weight of one class by its pF spacing to the neighbours (mean 1) */
static void spacing_weights(const Data *D, int from, int to)
{
    int n = to - from, i, j, *o;
    double *x, *d, mean = 0;
    if (n < 3) return;
    o = malloc(sizeof(int) * n); x = malloc(sizeof(double) * n); d = malloc(sizeof(double) * n);
    for (i = 0; i < n; i++) { o[i] = from + i; x[i] = log10(fmax(D->h[from + i], 1e-3)); }
    for (i = 1; i < n; i++) /* insertion sort of the order by pF */
        for (j = i; j > 0 && x[o[j] - from] < x[o[j - 1] - from]; j--) { int s = o[j]; o[j] = o[j - 1]; o[j - 1] = s; }
    for (i = 0; i < n; i++) {
        double a = i > 0 ? x[o[i] - from] - x[o[i - 1] - from] : -1, b = i < n - 1 ? x[o[i + 1] - from] - x[o[i] - from] : -1;
        d[i] = a < 0 ? b : b < 0 ? a : 0.5 * (a + b);
        mean += d[i];
    }
    mean /= n;
    if (mean > 0)
        for (i = 0; i < n; i++) D->w[o[i]] *= fmax(d[i] / mean, 1e-3);
    free(o); free(x); free(d);
}

void FortranCall(double *Height, int *Fitinfo, int *IN_FUNKTYP, double *IN_PARVECINI, double *LOWBON,
                 double *UPBON, int *IFFIT, int *IN_PARMAX, int *IN_NPARA, int *IN_WEIGHTFLAG,
                 double *WFLOATPAR, int *SCEPAR, int *LMINTPAR, double *LMFLOATPAR, double *EVATH,
                 double *EVAK, int *NTH, int *NK, int *IN_ANZ_HYDF, double *PFBOUNS, int *IN_UNCERTFLAG,
                 double *HYDF, double *AUTFUNCUNCERT, double *PARVEC, double *PARUNCERT, double *OUTKORR,
                 double *STATARR)
{
    Layout L;
    Data D;
    Fit F;
    static Model M;
    int np = *IN_PARMAX, i, j, k, nth = 0, n = 0, maxit, nout = *IN_ANZ_HYDF;
    double t[MAXP], best[MAXP], bestssq, rtol, atol, cov[MAXP * MAXP], *r, *J, ssq, s2, tq;
    int covok = 0;
    (void)Height; (void)Fitinfo;

    for (i = 0; i < np; i++) PARVEC[i] = IN_PARVECINI[i];
    if (!layout(*IN_FUNKTYP, &L) || L.np != np) return;

    /* data: retention rows, then conductivity rows; h as suction */
    D.h = malloc(sizeof(double) * (*NTH + *NK + 1));
    D.y = malloc(sizeof(double) * (*NTH + *NK + 1));
    D.w = malloc(sizeof(double) * (*NTH + *NK + 1));
    for (i = 0; i < *NTH; i++) {
        double h = EVATH[i * 3], th = EVATH[i * 3 + 1], w = EVATH[i * 3 + 2];
        if (!isfinite(h) || !isfinite(th) || h <= -99999 || (h == 0 && th == 0)) continue;
        D.h[n] = fabs(h); D.y[n] = th; D.w[n] = isfinite(w) && w > 0 ? w : 0; n++;
    }
    nth = n;
    for (i = 0; i < *NK; i++) {
        double h = EVAK[i * 3], K = EVAK[i * 3 + 1], w = EVAK[i * 3 + 2];
        if (!isfinite(h) || !isfinite(K) || K <= 0 || h <= -99999) continue;
        D.h[n] = fabs(h); D.y[n] = log10(K); D.w[n] = isfinite(w) && w > 0 ? w : 0; n++;
    }
    D.n = n; D.nth = nth;
    if (*IN_WEIGHTFLAG == 0 || *IN_WEIGHTFLAG == 1) {
        spacing_weights(&D, 0, nth);
        spacing_weights(&D, nth, n);
    }

    /* fitted parameters, their scale and bounds */
    memset(&F, 0, sizeof(F));
    F.L = &L; F.D = &D;
    F.maxfev = LMINTPAR[0] > 0 ? LMINTPAR[0] : 4000;
    maxit = LMINTPAR[1] > 0 ? LMINTPAR[1] : 1000;
    rtol = LMFLOATPAR[0] > 0 ? LMFLOATPAR[0] : 1e-8;
    atol = LMFLOATPAR[1] > 0 ? LMFLOATPAR[1] : 1e-12;
    for (k = 0; k < L.ng; k++) {
        double lo, hi, v;
        i = L.grid[k];
        lo = LOWBON[i]; hi = UPBON[i]; v = IN_PARVECINI[i];
        int fit = IFFIT[i] == 1 && isfinite(lo) && isfinite(hi) && hi > lo;
        if (!isfinite(v)) v = guess(&L, &D, i);
        if (IFFIT[i] == 1 && isfinite(lo) && isfinite(hi)) v = fmin(fmax(v, fmin(lo, hi)), fmax(lo, hi));
        F.pfull[i] = v;
        if (!fit) continue;
        j = F.nf++;
        F.idx[j] = i;
        F.lg[j] = lo > 0 && hi / lo >= 10;
        F.lo[j] = F.lg[j] ? log(lo) : lo;
        F.hi[j] = F.lg[j] ? log(hi) : hi;
        t[j] = F.lg[j] ? log(v) : v;
    }

    /* starts: the given values, the data guess, quasi-random points; refine the best three */
    bestssq = 1e300;
    r = malloc(sizeof(double) * (n + 1));
    if (F.nf > 0 && n > 0) {
        int ns = SCEPAR[1] > 0 ? SCEPAR[1] : 20, nc;
        double *cand, *cs;
        if (ns > 200) ns = 200;
        nc = ns + 2;
        cand = malloc(sizeof(double) * nc * F.nf);
        cs = malloc(sizeof(double) * nc);
        rng_state = 12345;
        for (k = 0; k < nc; k++) {
            for (j = 0; j < F.nf; j++) {
                double g = guess(&L, &D, F.idx[j]);
                g = fmin(fmax(F.lg[j] ? log(fmax(g, 1e-300)) : g, F.lo[j]), F.hi[j]);
                cand[k * F.nf + j] = k == 0 ? t[j] : k == 1 ? g : F.lo[j] + (0.02 + 0.96 * rnd()) * (F.hi[j] - F.lo[j]);
            }
            cs[k] = resid(&F, cand + k * F.nf, r);
        }
        for (k = 0; k < 3 && k < nc; k++) {
            int b = -1;
            double tt[MAXP], s;
            for (i = 0; i < nc; i++)
                if (cs[i] >= 0 && (b < 0 || cs[i] < cs[b])) b = i;
            if (b < 0) break;
            cs[b] = -1;
            memcpy(tt, cand + b * F.nf, sizeof(double) * F.nf);
            F.nfev = 0;
            s = levmar(&F, tt, maxit, rtol, atol);
            if (s < bestssq) { bestssq = s; memcpy(best, tt, sizeof(double) * F.nf); }
        }
        free(cand); free(cs);
        memcpy(t, best, sizeof(double) * F.nf);

        if (*IN_WEIGHTFLAG == 1) {
            /* automatic class weights: 1 / mean squared residual of each class, then refit */
            double ms[2] = {0, 0}, wc[2] = {WFLOATPAR[0], WFLOATPAR[1]};
            int cnt[2] = {0, 0};
            to_full(&F, t, F.pfull);
            model_init(&M, &L, F.pfull);
            for (i = 0; i < n; i++) {
                double e = D.y[i] - model_y(&M, &D, i);
                ms[i >= nth] += e * e; cnt[i >= nth]++;
            }
            for (k = 0; k < 2; k++)
                if (cnt[k] > 0) {
                    double nw = 1.0 / fmax(ms[k] / cnt[k], 1e-12);
                    for (i = k ? nth : 0; i < (k ? n : nth); i++) D.w[i] *= nw / (wc[k] > 0 ? wc[k] : 1.0);
                }
            F.nfev = 0;
            bestssq = levmar(&F, t, maxit, rtol, atol);
        }
    }

    /* results */
    to_full(&F, t, PARVEC);
    memcpy(F.pfull, PARVEC, sizeof(double) * np);
    ssq = resid(&F, t, r);
    J = malloc(sizeof(double) * (n + 1) * (F.nf ? F.nf : 1));
    if (F.nf > 0 && n > F.nf) {
        jacobian(&F, t, r, J);
        for (j = 0; j < F.nf; j++)
            for (k = 0; k < F.nf; k++) {
                double s = 0;
                for (i = 0; i < n; i++) s += J[i * F.nf + j] * J[i * F.nf + k];
                cov[j * F.nf + k] = s;
            }
        covok = invert(F.nf, cov);
    }
    s2 = n > F.nf ? ssq / (n - F.nf) : 0;
    tq = tq975(n - F.nf);

    for (i = 0; i < np; i++) {
        PARUNCERT[i * 3] = PARUNCERT[i * 3 + 1] = PARUNCERT[i * 3 + 2] = PARVEC[i];
    }
    for (j = 0; j < F.nf; j++) {
        double sd = covok && cov[j * F.nf + j] >= 0 ? sqrt(s2 * cov[j * F.nf + j]) : NAN, lo = t[j] - tq * sd, hi = t[j] + tq * sd;
        PARUNCERT[F.idx[j] * 3] = F.lg[j] ? exp(lo) : lo;
        PARUNCERT[F.idx[j] * 3 + 2] = F.lg[j] ? exp(hi) : hi;
    }
    for (j = 0; j < *IN_NPARA; j++)
        for (k = 0; k < *IN_NPARA; k++) {
            double c = j == k ? 1.0 : 0.0;
            if (covok && j < F.nf && k < F.nf && j != k) {
                double d = cov[j * F.nf + j] * cov[k * F.nf + k];
                c = d > 0 ? cov[j * F.nf + k] / sqrt(d) : 0.0;
            }
            OUTKORR[j * *IN_NPARA + k] = c;
        }

    model_init(&M, &L, PARVEC);
    for (i = 0; i < nout; i++) {
        double pf = nout > 1 ? PFBOUNS[0] + (PFBOUNS[1] - PFBOUNS[0]) * i / (nout - 1) : PFBOUNS[0], h = pow(10, pf);
        HYDF[i * 4] = h;
        HYDF[i * 4 + 1] = theta_h(&M, h);
        HYDF[i * 4 + 2] = exp(lnK_h(&M, h));
        HYDF[i * 4 + 3] = capacity(&M, h);
    }

    /* uncertainty bands of theta and log10 K (delta method in the fitted scale) */
    {
        static Model Mp;
        double gth[101][MAXP], gk[101][MAXP], th0[101], lk0[101], pp[MAXP], tt[MAXP];
        for (i = 0; i <= 100; i++) {
            double h = pow(10, PFBOUNS[0] + (PFBOUNS[1] - PFBOUNS[0]) * i / 100.0);
            th0[i] = theta_h(&M, h);
            lk0[i] = lnK_h(&M, h) / M_LN10;
        }
        for (j = 0; j < F.nf && covok && IN_UNCERTFLAG[1] != 0; j++) {
            double hs = stepsize(&F, t, j);
            memcpy(tt, t, sizeof(double) * F.nf);
            if (tt[j] + hs > F.hi[j]) hs = -hs;
            tt[j] += hs;
            to_full(&F, tt, pp);
            model_init(&Mp, &L, pp);
            for (i = 0; i <= 100; i++) {
                double h = pow(10, PFBOUNS[0] + (PFBOUNS[1] - PFBOUNS[0]) * i / 100.0);
                gth[i][j] = (theta_h(&Mp, h) - th0[i]) / hs;
                gk[i][j] = (lnK_h(&Mp, h) / M_LN10 - lk0[i]) / hs;
            }
        }
        for (i = 0; i <= 100; i++) {
            double vt = 0, vk = 0, *row = AUTFUNCUNCERT + i * 7;
            for (j = 0; j < F.nf && covok && IN_UNCERTFLAG[1] != 0; j++)
                for (k = 0; k < F.nf; k++) {
                    vt += gth[i][j] * s2 * cov[j * F.nf + k] * gth[i][k];
                    vk += gk[i][j] * s2 * cov[j * F.nf + k] * gk[i][k];
                }
            vt = isfinite(vt) && vt > 0 ? tq * sqrt(vt) : 0;
            vk = isfinite(vk) && vk > 0 ? tq * sqrt(vk) : 0;
            row[0] = PFBOUNS[0] + (PFBOUNS[1] - PFBOUNS[0]) * i / 100.0;
            row[1] = th0[i]; row[2] = th0[i] - vt; row[3] = th0[i] + vt;
            row[4] = lk0[i]; row[5] = lk0[i] - vk; row[6] = lk0[i] + vk;
        }
    }

    /* statistics */
    {
        double ssqc[2] = {0, 0}, wssqc[2] = {0, 0}, sum[2] = {0, 0}, sumy[2] = {0, 0}, sumy2[2] = {0, 0}, lnw, kk = F.nf, det = 0;
        int cnt[2] = {0, 0};
        for (i = 0; i < n; i++) {
            int c = i >= nth;
            double e = D.y[i] - model_y(&M, &D, i);
            ssqc[c] += e * e; wssqc[c] += D.w[i] * e * e; sum[c] += e;
            sumy[c] += D.y[i]; sumy2[c] += D.y[i] * D.y[i]; cnt[c]++;
        }
        memset(STATARR, 0, sizeof(double) * 15);
        for (k = 0; k < 2; k++) {
            double sst = cnt[k] ? sumy2[k] - sumy[k] * sumy[k] / cnt[k] : 0;
            STATARR[k] = cnt[k] ? sqrt(ssqc[k] / cnt[k]) : 0;
            STATARR[5 + k] = ssqc[k];
            STATARR[7 + k] = sst > 0 ? 1.0 - ssqc[k] / sst : 0;
            STATARR[9 + k] = cnt[k] ? sum[k] / cnt[k] : 0;
        }
        STATARR[2] = wssqc[0];
        STATARR[3] = wssqc[1];
        STATARR[4] = wssqc[0] + wssqc[1];
        if (n > 0) {
            lnw = n * log(fmax(STATARR[4] / n, 1e-300));
            STATARR[11] = lnw + 2 * kk;
            STATARR[12] = STATARR[11] + (n - kk - 1 > 0 ? 2 * kk * (kk + 1) / (n - kk - 1) : 0);
            STATARR[13] = lnw + kk * log((double)n);
            /* KIC: + ln det of the Fisher information J'J / (WSSQ/n) */
            if (F.nf > 0 && n > F.nf) {
                double A[MAXP * MAXP], sig = fmax(STATARR[4] / n, 1e-300), dg;
                for (j = 0; j < F.nf; j++)
                    for (k = 0; k < F.nf; k++) {
                        double s = 0;
                        for (i = 0; i < n; i++) s += J[i * F.nf + j] * J[i * F.nf + k];
                        A[j * F.nf + k] = s / sig;
                    }
                /* determinant from elimination */
                for (k = 0; k < F.nf; k++) {
                    int pv = k;
                    for (i = k + 1; i < F.nf; i++) if (fabs(A[i * F.nf + k]) > fabs(A[pv * F.nf + k])) pv = i;
                    for (j = 0; j < F.nf && pv != k; j++) { double x = A[k * F.nf + j]; A[k * F.nf + j] = A[pv * F.nf + j]; A[pv * F.nf + j] = x; }
                    dg = A[k * F.nf + k];
                    det += log(fmax(fabs(dg), 1e-300));
                    for (i = k + 1; i < F.nf && dg != 0; i++) {
                        double f = A[i * F.nf + k] / dg;
                        for (j = k; j < F.nf; j++) A[i * F.nf + j] -= f * A[k * F.nf + j];
                    }
                }
            }
            STATARR[14] = lnw + kk * log(n / (2 * M_PI)) + det;
        }
    }
    free(J); free(r); free(D.h); free(D.y); free(D.w);
}
