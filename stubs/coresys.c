/*
 * Stand-in for the absent native CoreSys.dll (a Windows DLL that is not in the repository).
 * It gives the connection strings from settings (environment variables, defaults below) and
 * the SQL texts written from the columns and parameters their callers read
 * (conect.vb, startc.vb, Funciones.vb, modCoreSys.vb).
 * Every caller passes a StringBuilder of capacity 255 or 512, so at most 254 chars + NUL
 * are written. Build: gcc -shared -fPIC -O2 -o <exe folder>/libCoreSys.so coresys.c
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>

#define OUT_MAX 255 /* bytes, including the NUL */

/* A setting from the environment; unset or empty gives the default. */
static const char *setting(const char *name, const char *def)
{
    const char *v = getenv(name);
    return (v && *v) ? v : def;
}

static void put(char *buf, const char *text)
{
    if (buf) snprintf(buf, OUT_MAX, "%s", text);
}

static void mysql_conn(char *buf, const char *user, const char *pwd)
{
    if (buf)
        snprintf(buf, OUT_MAX, "Server=127.0.0.1;Port=%s;User=%s;Pwd=%s",
                 setting("MM_DB_PORT", "3306"), user, pwd);
}

/* Account for database mback (conect.vb Conecta; DllToMySql sets host and database). */
void GetConnBack(char *buf)
{
    mysql_conn(buf, setting("MM_BACK_USER", "mback"), setting("MM_BACK_PWD", "mback_pwd"));
}

/* Account for database Marketdb (conect.vb Conectax). */
void GetConnXpert(char *buf)
{
    mysql_conn(buf, setting("MM_XPERT_USER", "marketdb"), setting("MM_XPERT_PWD", "marketdb_pwd"));
}

/* Config.accdb in the program's folder; conect.vb replaces {0} with Application.StartupPath. */
void GetConnConfig(char *buf)
{
    put(buf, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0}/Config.accdb;");
}

/* Licence server: nothing listens there, and without SslMode conect.vb's ArmarCadenaQ
   requires cloud-ca.pem (not shipped), so every licence call fails. */
void GetConnMySQL(char *buf)
{
    if (buf)
        snprintf(buf, OUT_MAX, "Server=127.0.0.1;Port=%s;Database=licencias;Uid=lic;Pwd=lic",
                 setting("MM_LIC_PORT", "3399"));
}

/* Key text for Funciones.Cifrar/Descifrar. */
void GetAesKey(char *buf) { put(buf, setting("MM_AES_KEY", "MiniMarket-local-key")); }

/* No Gemini settings and no messaging server: empty strings. */
void GetQryGemini(char *buf) { put(buf, ""); }
void GetNodeApi(char *buf) { put(buf, ""); }

/* Run on connm (OleDb over Config.accdb): startc.vb inicio reads ruta, foto. */
void GetQryRuta(char *buf) { put(buf, "SELECT ruta, foto FROM Ruta WHERE ID=1"); }

/* Run on connm: startc.vb inicio/terminal read iniciado, imp, nimp. */
void GetQryAjustes(char *buf) { put(buf, "SELECT iniciado, imp, nimp FROM Ajustes WHERE id=1"); }

/* Run on conn (MySQL) after [ ] -> backticks: startc.vb Licencia reads the licence row. */
void GetQryMaceta(char *buf)
{
    put(buf, "SELECT [hilo],[vaso],[canasto],[paquete],[caja],[fin],[lucky],[metro],[arbol] "
             "FROM [maceta] WHERE [id]=1");
}

/* Run on conn: startc.vb Licencia reads every registered PC. */
void GetQryNucleo(char *buf) { put(buf, "SELECT [grano],[river],[muni],[mozo] FROM [nucleo]"); }

/* Run on conn: startc.vb User_cpu binds @user. */
void GetQryUserCpu(char *buf) { put(buf, "SELECT * FROM [nucleo] WHERE [grano]=@user"); }

static unsigned long long fnv1a(unsigned long long h, const void *data, size_t n)
{
    const unsigned char *p = data;
    while (n--) { h ^= *p++; h *= 1099511628211ULL; }
    return h;
}

static void groups(char *buf, unsigned long long h)
{
    snprintf(buf, OUT_MAX, "%04X-%04X-%04X-%04X", (unsigned)(h >> 48) & 0xFFFF,
             (unsigned)(h >> 32) & 0xFFFF, (unsigned)(h >> 16) & 0xFFFF, (unsigned)h & 0xFFFF);
}

/* Serial "XXXX-XXXX-XXXX-XXXX" from version, lic, time and randomness; key derived from the
   serial. It signs nothing and is no licence. */
void GenerateSerialAndKey(const char *version, int lic, char *outSerial, char *outKey)
{
    static int seeded;
    struct timespec ts;
    unsigned long long h = 14695981039346656037ULL;
    int r;
    char serial[OUT_MAX];

    clock_gettime(CLOCK_REALTIME, &ts);
    if (!seeded) { srand((unsigned)(ts.tv_nsec ^ ts.tv_sec ^ getpid())); seeded = 1; }
    r = rand();
    if (version) h = fnv1a(h, version, strlen(version));
    h = fnv1a(h, &lic, sizeof lic);
    h = fnv1a(h, &ts, sizeof ts);
    h = fnv1a(h, &r, sizeof r);
    groups(serial, h);
    put(outSerial, serial);
    if (outKey) groups(outKey, fnv1a(h ^ 0x9E3779B97F4A7C15ULL, serial, strlen(serial)));
}

/* modCoreSys.vb declares StdCall; on x86_64 Linux that is the ordinary C convention. */
int SumarNumeros(int a, int b) { return a + b; }
