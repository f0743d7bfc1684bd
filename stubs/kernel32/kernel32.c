/*
 * Stand-in for the two kernel32 calls the program makes for its INI files,
 * GetPrivateProfileStringA and WritePrivateProfileStringA, as a native library
 * (libkernel32.so) that Mono binds for `Declare ... Lib "kernel32"`.
 * Paths follow the Windows rule of the other stand-ins: a leading drive letter
 * is dropped, '\' becomes '/', and each name is matched without regard to case.
 * Sections and keys are matched without regard to case, as on Windows.
 */
#include <ctype.h>
#include <dirent.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <unistd.h>

#define LINHA 1024

/* Windows path to a Linux path, each existing name matched without regard to case. */
static void converte(const char *caminho, char *saida, size_t tamanho)
{
    char copia[LINHA];
    size_t n = 0;
    int encontrado = 1;

    snprintf(copia, sizeof copia, "%s", caminho);
    for (char *p = copia; *p; p++)
        if (*p == '\\')
            *p = '/';
    char *resto = copia;
    if (isalpha((unsigned char)resto[0]) && resto[1] == ':')
        resto += 2;

    if (resto[0] == '/')
        snprintf(saida, tamanho, "/");
    else if (!getcwd(saida, tamanho))
        snprintf(saida, tamanho, ".");

    for (char *parte = strtok(resto, "/"); parte; parte = strtok(NULL, "/")) {
        char proximo[LINHA];
        struct stat st;
        n = strlen(saida);
        snprintf(proximo, sizeof proximo, "%s%s%s", saida, (n && saida[n - 1] == '/') ? "" : "/", parte);
        if (encontrado && stat(proximo, &st) != 0) {
            DIR *dir = opendir(saida);
            encontrado = 0;
            if (dir) {
                struct dirent *e;
                while ((e = readdir(dir))) {
                    if (strcasecmp(e->d_name, parte) == 0) {
                        snprintf(proximo, sizeof proximo, "%s%s%s", saida, (n && saida[n - 1] == '/') ? "" : "/", e->d_name);
                        encontrado = 1;
                        break;
                    }
                }
                closedir(dir);
            }
        }
        snprintf(saida, tamanho, "%s", proximo);
    }
}

static char *apara(char *s)
{
    while (isspace((unsigned char)*s))
        s++;
    char *fim = s + strlen(s);
    while (fim > s && isspace((unsigned char)fim[-1]))
        *--fim = '\0';
    return s;
}

/* Is the line "[secao]"? */
static int eh_secao(char *linha, const char *secao)
{
    char *s = apara(linha);
    size_t n = strlen(s);
    if (n < 2 || s[0] != '[' || s[n - 1] != ']')
        return -1;
    s[n - 1] = '\0';
    return strcasecmp(apara(s + 1), secao) == 0;
}

int GetPrivateProfileStringA(const char *secao, const char *chave, const char *padrao,
                             char *retorno, int tamanho, const char *arquivo)
{
    char caminho[LINHA], linha[LINHA];
    const char *valor = padrao ? padrao : "";
    char achado[LINHA];
    int dentro = 0;

    if (!retorno || tamanho <= 0)
        return 0;
    converte(arquivo, caminho, sizeof caminho);
    FILE *f = fopen(caminho, "r");
    if (f) {
        while (fgets(linha, sizeof linha, f)) {
            char copia[LINHA];
            snprintf(copia, sizeof copia, "%s", linha);
            int s = eh_secao(copia, secao);
            if (s >= 0) {
                dentro = s;
                continue;
            }
            char *igual = strchr(linha, '=');
            if (!dentro || !igual || linha[0] == ';')
                continue;
            *igual = '\0';
            if (strcasecmp(apara(linha), chave) == 0) {
                char *v = apara(igual + 1);
                size_t n = strlen(v);
                if (n >= 2 && ((v[0] == '"' && v[n - 1] == '"') || (v[0] == '\'' && v[n - 1] == '\''))) {
                    v[n - 1] = '\0';
                    v++;
                }
                snprintf(achado, sizeof achado, "%s", v);
                valor = achado;
                break;
            }
        }
        fclose(f);
    }
    snprintf(retorno, (size_t)tamanho, "%s", valor);
    return (int)strlen(retorno);
}

int WritePrivateProfileStringA(const char *secao, const char *chave, const char *texto, const char *arquivo)
{
    char caminho[LINHA], linha[LINHA];
    char *conteudo = NULL;
    size_t usado = 0;
    int dentro = 0, gravado = 0;

    converte(arquivo, caminho, sizeof caminho);
    FILE *f = fopen(caminho, "r");
    FILE *m = open_memstream(&conteudo, &usado);
    if (!m) {
        if (f)
            fclose(f);
        return 0;
    }
    if (f) {
        while (fgets(linha, sizeof linha, f)) {
            char copia[LINHA];
            snprintf(copia, sizeof copia, "%s", linha);
            int s = eh_secao(copia, secao);
            if (s >= 0) {
                if (dentro && !gravado) {
                    fprintf(m, "%s=%s\n", chave, texto);
                    gravado = 1;
                }
                dentro = s;
            } else if (dentro && !gravado && strchr(linha, '=')) {
                snprintf(copia, sizeof copia, "%s", linha);
                *strchr(copia, '=') = '\0';
                if (strcasecmp(apara(copia), chave) == 0) {
                    fprintf(m, "%s=%s\n", chave, texto);
                    gravado = 1;
                    continue;
                }
            }
            fputs(linha, m);
            if (linha[strlen(linha) - 1] != '\n')
                fputc('\n', m);
        }
        fclose(f);
    }
    if (!gravado)
        fprintf(m, dentro ? "%s=%s\n" : "[%3$s]\n%1$s=%2$s\n", chave, texto, secao);
    fclose(m);

    f = fopen(caminho, "w");
    if (f) {
        fputs(conteudo, f);
        fclose(f);
    }
    free(conteudo);
    return f != NULL;
}
