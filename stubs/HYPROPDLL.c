/* Stand-in for the native HYPROPDLL.dll (evaluation of an evaporation experiment), built as libHYPROPDLL.so. */
/*
 * Build: gcc -shared -fPIC -O2 -o libHYPROPDLL.so stubs/HYPROPDLL.c -lm
 *
 * Entry FortranCall as declared in Calculation.vb: every argument by reference, arrays by their
 * first element, 2-D arrays row-major (row r, column c of an n x m array is [r * m + c]).
 *
 * Inputs: GEOM {Zcol, A, Z1, Z2, volume correction - 1} in cm / cm2, WC_INI (fraction),
 * TPower, UNCERT {sigma_h hPa, sigma_w g}, INTERINT {INTERPOL, NDEG, nbt}, the top and bottom
 * tension series (days, h cm, h negative) and the weight series (days, net weight g).
 * Outputs (nbt rows each): EVATH (h cm, theta), EVAK (h cm, K cm/d), both ended by a row whose
 * column 0 is -99999 when fewer than nbt rows are valid; OutInterpol (days, h top, h bottom,
 * net weight) at the support times.
 *
 * Method 1 (simplified evaporation method) and 2 (extended) are evaluated alike: the extended
 * method differs only in the air-entry points the caller appends to the tension series.
 */
#include <math.h>
#include <stdlib.h>
#include <string.h>

#define MARKER (-99999.0)
#define HPA_TO_CM (1.0 / 0.981)
#define GRADIENT_MIN 0.1

typedef struct {
    int n;
    double *t, *y;
    /* polynomial fit: coefficients on x = (t - tmid) / thalf */
    int deg;
    double coef[16], tmid, thalf;
    /* spline: slopes at the data points */
    double *d;
} Series;

/* Copies an n x 2 row-major series, keeping finite rows whose time rises strictly. */
static int series_load(Series *s, const double *data, int n)
{
    int i;
    memset(s, 0, sizeof *s);
    if (n < 1 || data == NULL)
        return 0;
    s->t = malloc(sizeof(double) * n);
    s->y = malloc(sizeof(double) * n);
    s->d = malloc(sizeof(double) * n);
    if (!s->t || !s->y || !s->d)
        return 0;
    for (i = 0; i < n; i++) {
        double t = data[2 * i], y = data[2 * i + 1];
        if (!isfinite(t) || !isfinite(y))
            continue;
        if (s->n > 0 && t <= s->t[s->n - 1])
            continue;
        s->t[s->n] = t;
        s->y[s->n] = y;
        s->n++;
    }
    return s->n;
}

static void series_free(Series *s)
{
    free(s->t);
    free(s->y);
    free(s->d);
}

/* Least-squares polynomial of degree deg by Householder QR of the Vandermonde matrix. */
static void poly_fit(Series *s, int deg)
{
    int n = s->n, m, i, j, k;
    double *a, *b;
    if (deg < 0)
        deg = 0;
    if (deg > 15)
        deg = 15;
    if (deg > n - 1)
        deg = n - 1;
    m = deg + 1;
    s->deg = deg;
    s->tmid = 0.5 * (s->t[0] + s->t[n - 1]);
    s->thalf = 0.5 * (s->t[n - 1] - s->t[0]);
    if (s->thalf <= 0)
        s->thalf = 1;
    a = malloc(sizeof(double) * n * m);
    b = malloc(sizeof(double) * n);
    for (i = 0; i < n; i++) {
        double x = (s->t[i] - s->tmid) / s->thalf, p = 1;
        for (j = 0; j < m; j++) {
            a[i * m + j] = p;
            p *= x;
        }
        b[i] = s->y[i];
    }
    for (k = 0; k < m; k++) {
        double norm = 0, alpha, vtv, dot;
        for (i = k; i < n; i++)
            norm += a[i * m + k] * a[i * m + k];
        norm = sqrt(norm);
        if (norm == 0)
            continue;
        alpha = a[k * m + k] > 0 ? -norm : norm;
        a[k * m + k] -= alpha;          /* column k below the diagonal is now v */
        vtv = 0;
        for (i = k; i < n; i++)
            vtv += a[i * m + k] * a[i * m + k];
        for (j = k + 1; j < m; j++) {
            dot = 0;
            for (i = k; i < n; i++)
                dot += a[i * m + k] * a[i * m + j];
            dot = 2 * dot / vtv;
            for (i = k; i < n; i++)
                a[i * m + j] -= dot * a[i * m + k];
        }
        dot = 0;
        for (i = k; i < n; i++)
            dot += a[i * m + k] * b[i];
        dot = 2 * dot / vtv;
        for (i = k; i < n; i++)
            b[i] -= dot * a[i * m + k];
        a[k * m + k] = alpha;           /* diagonal of R */
    }
    for (k = m - 1; k >= 0; k--) {
        double r = b[k];
        for (j = k + 1; j < m; j++)
            r -= a[k * m + j] * s->coef[j];
        s->coef[k] = a[k * m + k] != 0 ? r / a[k * m + k] : 0;
    }
    free(a);
    free(b);
}

/* Shape-preserving piecewise cubic Hermite slopes (Fritsch-Carlson). */
static void spline_slopes(Series *s)
{
    int n = s->n, k;
    double *h = s->t, *y = s->y, *d = s->d;
    if (n < 2) {
        if (n == 1)
            d[0] = 0;
        return;
    }
    if (n == 2) {
        d[0] = d[1] = (y[1] - y[0]) / (h[1] - h[0]);
        return;
    }
    for (k = 1; k < n - 1; k++) {
        double h0 = h[k] - h[k - 1], h1 = h[k + 1] - h[k];
        double del0 = (y[k] - y[k - 1]) / h0, del1 = (y[k + 1] - y[k]) / h1;
        if (del0 * del1 <= 0) {
            d[k] = 0;
        } else {
            double w1 = 2 * h1 + h0, w2 = h1 + 2 * h0;
            d[k] = (w1 + w2) / (w1 / del0 + w2 / del1);
        }
    }
    for (k = 0; k < 2; k++) {
        /* end slopes from the one-sided three-point formula, kept shape-preserving */
        int e = k == 0 ? 0 : n - 1, s1 = k == 0 ? 1 : -1;
        double h0 = fabs(h[e + s1] - h[e]), h1 = fabs(h[e + 2 * s1] - h[e + s1]);
        double del0 = (y[e + s1] - y[e]) / (h[e + s1] - h[e]);
        double del1 = (y[e + 2 * s1] - y[e + s1]) / (h[e + 2 * s1] - h[e + s1]);
        double de = ((2 * h0 + h1) * del0 - h0 * del1) / (h0 + h1);
        if (de * del0 <= 0)
            de = 0;
        else if (del0 * del1 <= 0 && fabs(de) > fabs(3 * del0))
            de = 3 * del0;
        d[e] = de;
    }
}

static int find_interval(const Series *s, double t)
{
    int lo = 0, hi = s->n - 1;
    while (hi - lo > 1) {
        int mid = (lo + hi) / 2;
        if (s->t[mid] <= t)
            lo = mid;
        else
            hi = mid;
    }
    return lo;
}

/* Value of the smoothed series at time t (clamped to the series' range). */
static double series_eval(const Series *s, int mode, double t)
{
    int k;
    double h, u;
    if (s->n == 1)
        return s->y[0];
    if (t < s->t[0])
        t = s->t[0];
    if (t > s->t[s->n - 1])
        t = s->t[s->n - 1];
    if (mode == 0) {
        double x = (t - s->tmid) / s->thalf, r = 0;
        for (k = s->deg; k >= 0; k--)
            r = r * x + s->coef[k];
        return r;
    }
    k = find_interval(s, t);
    h = s->t[k + 1] - s->t[k];
    u = (t - s->t[k]) / h;
    if (mode == 1)
        return s->y[k] + u * (s->y[k + 1] - s->y[k]);
    return s->y[k] * (1 + 2 * u) * (1 - u) * (1 - u) + s->y[k + 1] * u * u * (3 - 2 * u)
           + (s->d[k] * u * (1 - u) * (1 - u) - s->d[k + 1] * u * u * (1 - u)) * h;
}

/* Mean of two heads (cm, negative for suction) by IN_MEANFLAG; the means are taken on suction. */
static double mean_head(double h1, double h2, int flag)
{
    double s1 = -h1, s2 = -h2, arith = 0.5 * (h1 + h2), geo;
    if (s1 <= 0 || s2 <= 0)
        return arith;
    geo = -sqrt(s1 * s2);
    switch (flag) {
    case 2:
        return geo;
    case 3: /* mixed: halfway between the arithmetic and the geometric mean */
        return 0.5 * (arith + geo);
    case 4:
        return -2.0 / (1.0 / s1 + 1.0 / s2);
    default:
        return arith;
    }
}

#if defined(_WIN32)
#define EXPORT __declspec(dllexport)
#else
#define EXPORT __attribute__((visibility("default")))
#endif

EXPORT void FortranCall(int *Method, double *GEOM, double *WC_INI, double *TPower, double *UNCERT,
                        int *INTERINT, double *DATA_P_Top, double *DATA_P_Bottom, double *DATA_W,
                        int *IN_NH1, int *IN_NH2, int *IN_NW, int *IN_MEANFLAG,
                        double *EVATH, double *EVAK, double *OutInterpol)
{
    int mode = INTERINT[0], ndeg = INTERINT[1], nbt = INTERINT[2];
    int flag = *IN_MEANFLAG, k, nth = 0, nk = 0;
    double zcol = GEOM[0], area = GEOM[1], dz = fabs(GEOM[3] - GEOM[2]);
    double volume = GEOM[1] * GEOM[0] + GEOM[4];
    double power = *TPower > 0 ? *TPower : 1.0;
    double sigma_h = UNCERT[0] > 0 ? UNCERT[0] * HPA_TO_CM : 0;
    double grad_min, t0, t1;
    double *ts = NULL, *ht = NULL, *hb = NULL, *w = NULL;
    Series top, bot, wei;

    (void)Method; /* methods 1 and 2 are evaluated alike */
    (void)zcol;
    if (nbt < 1)
        return;
    for (k = 0; k < nbt; k++) {
        EVATH[2 * k] = EVATH[2 * k + 1] = 0;
        EVAK[2 * k] = EVAK[2 * k + 1] = 0;
        OutInterpol[4 * k] = OutInterpol[4 * k + 1] = OutInterpol[4 * k + 2] = OutInterpol[4 * k + 3] = 0;
    }
    EVATH[0] = MARKER;
    EVAK[0] = MARKER;
    if (mode < 0 || mode > 2)
        mode = 2;

    series_load(&top, DATA_P_Top, *IN_NH1);
    series_load(&bot, DATA_P_Bottom, *IN_NH2);
    series_load(&wei, DATA_W, *IN_NW);
    if (top.n < 2 || bot.n < 2 || wei.n < 2 || nbt < 2)
        goto done;

    /* common time range of the three series */
    t0 = fmax(top.t[0], fmax(bot.t[0], wei.t[0]));
    t1 = fmin(top.t[top.n - 1], fmin(bot.t[bot.n - 1], wei.t[wei.n - 1]));
    if (!(t1 > t0))
        goto done;

    if (mode == 0) {
        poly_fit(&top, ndeg);
        poly_fit(&bot, ndeg);
        poly_fit(&wei, ndeg);
    } else if (mode == 2) {
        spline_slopes(&top);
        spline_slopes(&bot);
        spline_slopes(&wei);
    }

    /* support times: (t - t0)^TPower evenly spaced */
    ts = malloc(sizeof(double) * nbt);
    ht = malloc(sizeof(double) * nbt);
    hb = malloc(sizeof(double) * nbt);
    w = malloc(sizeof(double) * nbt);
    if (!ts || !ht || !hb || !w)
        goto done;
    for (k = 0; k < nbt; k++) {
        double f = (double)k / (nbt - 1);
        ts[k] = k == nbt - 1 ? t1 : t0 + pow(f, 1.0 / power) * (t1 - t0);
        ht[k] = series_eval(&top, mode, ts[k]);
        hb[k] = series_eval(&bot, mode, ts[k]);
        w[k] = series_eval(&wei, mode, ts[k]);
        OutInterpol[4 * k] = ts[k];
        OutInterpol[4 * k + 1] = ht[k];
        OutInterpol[4 * k + 2] = hb[k];
        OutInterpol[4 * k + 3] = w[k];
    }

    /* retention: theta from the water lost since the first support time */
    if (volume > 0) {
        for (k = 0; k < nbt; k++) {
            double h = mean_head(ht[k], hb[k], flag);
            double theta = *WC_INI - (w[0] - w[k]) / volume;
            if (!(h < 0) || !isfinite(theta))
                continue;
            EVATH[2 * nth] = h;
            EVATH[2 * nth + 1] = theta;
            nth++;
        }
    }

    /* conductivity: half the evaporation flux over the hydraulic gradient between the
       tensiometers; gradients below twice their uncertainty (or GRADIENT_MIN) are skipped */
    grad_min = dz > 0 ? fmax(GRADIENT_MIN, 2.0 * sqrt(2.0) * sigma_h / dz) : 0;
    if (area > 0 && dz > 0) {
        for (k = 0; k + 1 < nbt; k++) {
            double dt = ts[k + 1] - ts[k];
            double flux, htm, hbm, grad, h, kval;
            if (!(dt > 0))
                continue;
            flux = (w[k] - w[k + 1]) / (area * dt);        /* cm/d upwards */
            htm = 0.5 * (ht[k] + ht[k + 1]);
            hbm = 0.5 * (hb[k] + hb[k + 1]);
            grad = (hbm - htm) / dz - 1.0;                   /* -(dH/dz), z upwards */
            if (!(flux > 0) || !(grad > grad_min))
                continue;
            h = mean_head(htm, hbm, flag);
            kval = 0.5 * flux / grad;
            if (!(h < 0) || !(kval > 0) || !isfinite(kval))
                continue;
            EVAK[2 * nk] = h;
            EVAK[2 * nk + 1] = kval;
            nk++;
        }
    }

done:
    if (nth < nbt)
        EVATH[2 * nth] = MARKER;
    if (nk < nbt)
        EVAK[2 * nk] = MARKER;
    free(ts);
    free(ht);
    free(hb);
    free(w);
    series_free(&top);
    series_free(&bot);
    series_free(&wei);
}
