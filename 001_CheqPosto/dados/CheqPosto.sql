-- Banco de dados do CheqPosto: as tabelas e colunas que o programa e a CheqPostoRN leem e gravam.
-- Os tipos seguem os do Access (SMALLINT = Inteiro, INTEGER = Inteiro Longo, CURRENCY = Moeda,
-- BIT = Sim/Não, DATETIME = Data/Hora, TEXT = Texto).

CREATE TABLE Empresas (
    Codigo SMALLINT PRIMARY KEY,
    Nome TEXT, Endereco TEXT, Bairro TEXT, Cidade TEXT, Estado TEXT, CEP TEXT, Cgc TEXT,
    [Inscricao Estadual] TEXT, Distribuidora TEXT, Inativo BIT
);

CREATE TABLE Dados (
    Codigo SMALLINT PRIMARY KEY,
    Empresa SMALLINT, [Conta Bancaria] TEXT, [Empresa 2] SMALLINT
);

CREATE TABLE Configuracao_Pesquisa (
    Programa TEXT PRIMARY KEY,
    Campo TEXT, Operador TEXT, Condicao TEXT
);

CREATE TABLE Usuario (
    Codigo SMALLINT PRIMARY KEY,
    Nome TEXT, [Hora de Entrada] DATETIME, [Hora de Saida] DATETIME, Situacao TEXT, Senha TEXT,
    [Tipo de Acesso] SMALLINT
);

CREATE TABLE Programa (
    Tipo TEXT, [Nome Interno] TEXT, [Nome para Menu] TEXT, [Nome no Disco] TEXT PRIMARY KEY,
    Configuravel TEXT, Observacao TEXT, Codigo SMALLINT
);

CREATE TABLE Menu (
    Usuario SMALLINT, Tipo TEXT, Menu TEXT, Disco TEXT, Interno TEXT,
    PRIMARY KEY (Usuario, Tipo, Menu)
);

-- Tabelas de Codigo e Nome (cBaseCadastro e cSituacaoChequeDevolvido).
CREATE TABLE Bancos (Codigo SMALLINT PRIMARY KEY, Nome TEXT);
CREATE TABLE EstadoCivil (Codigo SMALLINT PRIMARY KEY, Nome TEXT);
CREATE TABLE Sexo (Codigo SMALLINT PRIMARY KEY, Nome TEXT);
CREATE TABLE TipoPessoa (Codigo SMALLINT PRIMARY KEY, Nome TEXT);
CREATE TABLE TipoTelefone (Codigo SMALLINT PRIMARY KEY, Nome TEXT);
CREATE TABLE Situacao_Cheque_Devolvido (Codigo SMALLINT PRIMARY KEY, Nome TEXT);

CREATE TABLE Pessoa (
    Codigo INTEGER PRIMARY KEY,
    Nome TEXT, Email TEXT, Inativo BIT, Tipo SMALLINT, Empresa SMALLINT,
    [Data do Cadastro] DATETIME, [Data da Ultima Alteracao] DATETIME, Observacao TEXT,
    Condicao TEXT, Aprovado TEXT, Prazo SMALLINT, [Limite de Credito] CURRENCY
);

CREATE TABLE PessoaFisica (
    Codigo INTEGER PRIMARY KEY,
    [Data de Nascimento] DATETIME, Sexo SMALLINT, CPF TEXT, RG TEXT, [Orgao Emissor] TEXT,
    [Renda Mensal] CURRENCY, [Estado Civil] SMALLINT, Trabalho TEXT, Profissao TEXT,
    [Tipo de Residencia] TEXT
);

CREATE TABLE PessoaJuridica (
    Codigo INTEGER PRIMARY KEY,
    CNPJ TEXT, [Inscricao Estadual] TEXT, [Ramo de Atividade] TEXT, [Faturamento Anual] CURRENCY,
    [Quantidade de Funcionario] SMALLINT, Proprietario TEXT
);

CREATE TABLE Endereco (
    Codigo INTEGER, Ordem SMALLINT, Logradouro TEXT, Bairro TEXT, Cidade TEXT, UF TEXT, CEP TEXT,
    Empresa SMALLINT,
    PRIMARY KEY (Codigo, Ordem)
);

CREATE TABLE Telefone (
    Codigo INTEGER, Ordem SMALLINT, Tipo SMALLINT, Telefone TEXT, Empresa SMALLINT,
    PRIMARY KEY (Codigo, Ordem)
);

CREATE TABLE Referencia (
    Codigo INTEGER, Ordem SMALLINT, Nome TEXT, Telefone TEXT, [Grau de Relacionamento] TEXT,
    PRIMARY KEY (Codigo, Ordem)
);

CREATE TABLE Observacao (Codigo INTEGER PRIMARY KEY, Observacao TEXT);

-- Movimento de cheques do SGP (CadastroDLL).
CREATE TABLE Movimento_Cheque (
    Empresa SMALLINT, [CPF CNPJ] TEXT, Emitente TEXT, Valor CURRENCY,
    [Data de Emissao] DATETIME, [Data de Vencimento] DATETIME
);

CREATE TABLE Movimento_Cheque_Devolvido (
    [CNPJ CPF] TEXT, Emitente TEXT, Valor CURRENCY
);

CREATE TABLE Baixa_Cheque (
    [CPF CNPJ] TEXT, Emitente TEXT, Telefone TEXT, Valor CURRENCY, [DATA DE EMISSAO] DATETIME
);

-- As linhas para as quais as constantes do programa apontam.
INSERT INTO TipoPessoa (Codigo, Nome) VALUES (1, 'Física');
INSERT INTO TipoPessoa (Codigo, Nome) VALUES (2, 'Jurídica');
INSERT INTO Sexo (Codigo, Nome) VALUES (3, 'Dados não informados');
INSERT INTO EstadoCivil (Codigo, Nome) VALUES (6, 'Dados não informados');
INSERT INTO TipoTelefone (Codigo, Nome) VALUES (6, 'Dados não informados');
