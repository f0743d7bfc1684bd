#!/usr/bin/env bash
# Inicia o CheqPosto: compila, cria o arquivo de configuração que o programa lê como
# c:\CheqPosto.ini (aqui /CheqPosto.ini), a pasta de dados e o banco quando faltam, e abre o
# programa no Mono, em português do Brasil.
set -euo pipefail
raiz="$(cd "$(dirname "$0")" && pwd)"

dotnet build "$raiz/CheqPosto/src/CheqPosto.vbproj" -c Release -nologo -v quiet -clp:ErrorsOnly

ini=/CheqPosto.ini
[ -f "$ini" ] || cp "$raiz/CheqPosto/dados/CheqPosto.ini" "$ini"
pasta="$(sed -n 's/^Diretorio BD=//p' "$ini" | tr -d '\r')"
banco="$(sed -n 's/^Nome do Banco de Dados=//p' "$ini" | tr -d '\r')"
mkdir -p "$pasta"
[ -f "$pasta$banco" ] || sqlite3 "$pasta$banco" < "$raiz/CheqPosto/dados/CheqPosto.sql"
# O calendário abre as imagens dos dias como \vb5\sgp\icons\*.bmp, nome que no Linux é relativo à
# pasta de dados (a pasta corrente do programa): imagens em branco com esses nomes.
for icone in dia_vermelho dia_azul dia_inicial dia_final; do
    [ -f "$pasta\\vb5\\sgp\\icons\\$icone.bmp" ] || cp "$raiz/CheqPosto/dados/icones/dia.bmp" "$pasta\\vb5\\sgp\\icons\\$icone.bmp"
done

export LANG=pt_BR.UTF-8
exec mono "$raiz/CheqPosto/src/bin/Release/net48/CheqPosto.exe" "$@"
