/* Stand-in for winmm.dll's mciSendString (Windows MCI): the waveaudio recording commands the exam
   client sends (open new Type waveaudio Alias X, record X, save X <path>, close X). "save" writes the
   WAV named by the appSetting "MicrofonoWav" in "<exe>.config" when it exists, else silence (PCM
   16-bit mono 8 kHz) lasting the recorded time. Returns 0, or an MCI error number. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdint.h>
#include <time.h>

static char alias[128];
static int aperto;
static struct timespec inizio;
static int registra;

static double trascorso(void) {
    struct timespec ora;
    clock_gettime(CLOCK_MONOTONIC, &ora);
    return (ora.tv_sec - inizio.tv_sec) + (ora.tv_nsec - inizio.tv_nsec) / 1e9;
}

/* The WAV named by key="MicrofonoWav" in the config of the host program (the first .exe or .dll on
   the command line whose config has the key: a test host runs a .dll), or 0 (the caller frees it). */
static char *file_microfono(void) {
    static char cmd[4096], exe[4096];
    FILE *f = fopen("/proc/self/cmdline", "rb");
    if (!f) return 0;
    size_t n = fread(cmd, 1, sizeof cmd - 1, f);
    fclose(f);
    cmd[n] = 0;
    char *testo = calloc(1, 1 << 20), *k = 0;
    for (char *a = cmd; a < cmd + n && !k; a += strlen(a) + 1) {
        size_t l = strlen(a);
        if (l <= 4 || (strcasecmp(a + l - 4, ".exe") != 0 && strcasecmp(a + l - 4, ".dll") != 0)) continue;
        char conf[4200];
        snprintf(conf, sizeof conf, "%s.config", a);
        if (!(f = fopen(conf, "rb"))) continue;
        testo[fread(testo, 1, (1 << 20) - 1, f)] = 0;
        fclose(f);
        snprintf(exe, sizeof exe, "%s", a);
        k = strstr(testo, "key=\"MicrofonoWav\"");
    }
    char *v = k ? strstr(k, "value=\"") : 0;
    if (v && strchr(k, '>') < v) v = 0; /* <add key="MicrofonoWav" />: no value */
    char *fine = v ? strchr(v + 7, '"') : 0;
    char *ris = 0;
    if (fine && fine > v + 7) {
        *fine = 0;
        char *slash = strrchr(exe, '/');
        ris = malloc(strlen(exe) + strlen(v + 7) + 2);
        if (v[7] == '/' || !slash) strcpy(ris, v + 7);
        else sprintf(ris, "%.*s/%s", (int)(slash - exe), exe, v + 7);
    }
    free(testo);
    return ris;
}

static void scrivi_le(FILE *f, uint32_t v, int byte) {
    for (int i = 0; i < byte; i++) fputc((v >> (8 * i)) & 0xff, f);
}

static int salva(const char *percorso) {
    char *sorgente = file_microfono();
    FILE *in = sorgente ? fopen(sorgente, "rb") : 0;
    free(sorgente);
    FILE *out = fopen(percorso, "wb");
    if (!out) { if (in) fclose(in); return 274; /* MCIERR_FILE_NOT_SAVED */ }
    if (in) {
        char buf[8192];
        size_t n;
        while ((n = fread(buf, 1, sizeof buf, in)) > 0) fwrite(buf, 1, n, out);
        fclose(in);
    } else {
        uint32_t dati = 2 * (uint32_t)(8000 * (registra ? trascorso() : 0));
        fwrite("RIFF", 1, 4, out); scrivi_le(out, 36 + dati, 4); fwrite("WAVEfmt ", 1, 8, out);
        scrivi_le(out, 16, 4); scrivi_le(out, 1, 2); scrivi_le(out, 1, 2); scrivi_le(out, 8000, 4);
        scrivi_le(out, 16000, 4); scrivi_le(out, 2, 2); scrivi_le(out, 16, 2);
        fwrite("data", 1, 4, out); scrivi_le(out, dati, 4);
        for (uint32_t i = 0; i < dati; i++) fputc(0, out);
    }
    return fclose(out) == 0 ? 0 : 274;
}

int mciSendString(const char *comando, char *ritorno, unsigned int lunghezza, int hwnd) {
    char verbo[32], nome[128];
    int letti = 0;
    (void)ritorno; (void)lunghezza; (void)hwnd;
    if (!comando || sscanf(comando, "%31s %127s %n", verbo, nome, &letti) < 2) return 261; /* MCIERR_UNRECOGNIZED_COMMAND */
    if (strcasecmp(verbo, "open") == 0) {
        char k1[16], tipo[64], k2[16], a[128];
        if (strcasecmp(nome, "new") != 0 || sscanf(comando + letti, "%15s %63s %15s %127s", k1, tipo, k2, a) != 4 ||
            strcasecmp(k1, "type") != 0 || strcasecmp(k2, "alias") != 0) return 261;
        if (strcasecmp(tipo, "waveaudio") != 0) return 263; /* MCIERR_INVALID_DEVICE_NAME */
        if (aperto) return 289; /* MCIERR_DUPLICATE_ALIAS */
        snprintf(alias, sizeof alias, "%s", a);
        aperto = 1;
        registra = 0;
        return 0;
    }
    if (!aperto || strcasecmp(nome, alias) != 0) return 263;
    if (strcasecmp(verbo, "record") == 0) {
        clock_gettime(CLOCK_MONOTONIC, &inizio);
        registra = 1;
        return 0;
    }
    if (strcasecmp(verbo, "save") == 0) {
        char percorso[4096];
        snprintf(percorso, sizeof percorso, "%s", comando + letti);
        size_t l = strlen(percorso);
        while (l && (percorso[l - 1] == ' ' || percorso[l - 1] == '"')) percorso[--l] = 0;
        return salva(percorso[0] == '"' ? percorso + 1 : percorso);
    }
    if (strcasecmp(verbo, "close") == 0) {
        aperto = registra = 0;
        return 0;
    }
    return 261;
}
