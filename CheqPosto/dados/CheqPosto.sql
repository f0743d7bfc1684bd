-- Banco de dados do CheqPosto: as tabelas e colunas que o programa e a CheqPostoRN leem e gravam.
-- Os tipos seguem os do Access (SMALLINT = Inteiro, INTEGER = Inteiro Longo, CURRENCY = Moeda,
-- BIT = Sim/Não, DATETIME = Data/Hora, TEXT = Texto). O texto compara sem distinguir maiúsculas
-- de minúsculas, como no Access (COLLATE NOCASE).

CREATE TABLE Empresas (
    Codigo SMALLINT PRIMARY KEY,
    Nome TEXT COLLATE NOCASE, Endereco TEXT COLLATE NOCASE, Bairro TEXT COLLATE NOCASE, Cidade TEXT COLLATE NOCASE, Estado TEXT COLLATE NOCASE, CEP TEXT COLLATE NOCASE, Cgc TEXT COLLATE NOCASE,
    [Inscricao Estadual] TEXT COLLATE NOCASE, Distribuidora TEXT COLLATE NOCASE, Inativo BIT
);

CREATE TABLE Dados (
    Codigo SMALLINT PRIMARY KEY,
    Empresa SMALLINT, [Conta Bancaria] TEXT COLLATE NOCASE, [Empresa 2] SMALLINT
);

CREATE TABLE Configuracao_Pesquisa (
    Programa TEXT COLLATE NOCASE PRIMARY KEY,
    Campo TEXT COLLATE NOCASE, Operador TEXT COLLATE NOCASE, Condicao TEXT COLLATE NOCASE
);

CREATE TABLE Usuario (
    Codigo SMALLINT PRIMARY KEY,
    Nome TEXT COLLATE NOCASE, [Hora de Entrada] DATETIME, [Hora de Saida] DATETIME, Situacao TEXT COLLATE NOCASE, Senha TEXT COLLATE NOCASE,
    [Tipo de Acesso] SMALLINT
);

CREATE TABLE Programa (
    Tipo TEXT COLLATE NOCASE, [Nome Interno] TEXT COLLATE NOCASE, [Nome para Menu] TEXT COLLATE NOCASE, [Nome no Disco] TEXT COLLATE NOCASE PRIMARY KEY,
    Configuravel TEXT COLLATE NOCASE, Observacao TEXT COLLATE NOCASE, Codigo SMALLINT
);

CREATE TABLE Menu (
    Usuario SMALLINT, Tipo TEXT COLLATE NOCASE, Menu TEXT COLLATE NOCASE, Disco TEXT COLLATE NOCASE, Interno TEXT COLLATE NOCASE,
    PRIMARY KEY (Usuario, Tipo, Menu)
);

-- Tabelas de Codigo e Nome (cBaseCadastro e cSituacaoChequeDevolvido).
CREATE TABLE Bancos (Codigo SMALLINT PRIMARY KEY, Nome TEXT COLLATE NOCASE);
CREATE TABLE EstadoCivil (Codigo SMALLINT PRIMARY KEY, Nome TEXT COLLATE NOCASE);
CREATE TABLE Sexo (Codigo SMALLINT PRIMARY KEY, Nome TEXT COLLATE NOCASE);
CREATE TABLE TipoPessoa (Codigo SMALLINT PRIMARY KEY, Nome TEXT COLLATE NOCASE);
CREATE TABLE TipoTelefone (Codigo SMALLINT PRIMARY KEY, Nome TEXT COLLATE NOCASE);
CREATE TABLE Situacao_Cheque_Devolvido (Codigo SMALLINT PRIMARY KEY, Nome TEXT COLLATE NOCASE);

CREATE TABLE Pessoa (
    Codigo INTEGER PRIMARY KEY,
    Nome TEXT COLLATE NOCASE, Email TEXT COLLATE NOCASE, Inativo BIT, Tipo SMALLINT, Empresa SMALLINT,
    [Data do Cadastro] DATETIME, [Data da Ultima Alteracao] DATETIME, Observacao TEXT COLLATE NOCASE,
    Condicao TEXT COLLATE NOCASE, Aprovado TEXT COLLATE NOCASE, Prazo SMALLINT, [Limite de Credito] CURRENCY
);

CREATE TABLE PessoaFisica (
    Codigo INTEGER PRIMARY KEY,
    [Data de Nascimento] DATETIME, Sexo SMALLINT, CPF TEXT COLLATE NOCASE, RG TEXT COLLATE NOCASE, [Orgao Emissor] TEXT COLLATE NOCASE,
    [Renda Mensal] CURRENCY, [Estado Civil] SMALLINT, Trabalho TEXT COLLATE NOCASE, Profissao TEXT COLLATE NOCASE,
    [Tipo de Residencia] TEXT COLLATE NOCASE
);

CREATE TABLE PessoaJuridica (
    Codigo INTEGER PRIMARY KEY,
    CNPJ TEXT COLLATE NOCASE, [Inscricao Estadual] TEXT COLLATE NOCASE, [Ramo de Atividade] TEXT COLLATE NOCASE, [Faturamento Anual] CURRENCY,
    [Quantidade de Funcionario] SMALLINT, Proprietario TEXT COLLATE NOCASE
);

CREATE TABLE Endereco (
    Codigo INTEGER, Ordem SMALLINT, Logradouro TEXT COLLATE NOCASE, Bairro TEXT COLLATE NOCASE, Cidade TEXT COLLATE NOCASE, UF TEXT COLLATE NOCASE, CEP TEXT COLLATE NOCASE,
    Empresa SMALLINT,
    PRIMARY KEY (Codigo, Ordem)
);

CREATE TABLE Telefone (
    Codigo INTEGER, Ordem SMALLINT, Tipo SMALLINT, Telefone TEXT COLLATE NOCASE, Empresa SMALLINT,
    PRIMARY KEY (Codigo, Ordem)
);

CREATE TABLE Referencia (
    Codigo INTEGER, Ordem SMALLINT, Nome TEXT COLLATE NOCASE, Telefone TEXT COLLATE NOCASE, [Grau de Relacionamento] TEXT COLLATE NOCASE,
    PRIMARY KEY (Codigo, Ordem)
);

CREATE TABLE Observacao (Codigo INTEGER PRIMARY KEY, Observacao TEXT COLLATE NOCASE);

-- Movimento de cheques do SGP (CadastroDLL).
CREATE TABLE Movimento_Cheque (
    Empresa SMALLINT, [CPF CNPJ] TEXT COLLATE NOCASE, Emitente TEXT COLLATE NOCASE, Valor CURRENCY,
    [Data de Emissao] DATETIME, [Data de Vencimento] DATETIME
);

CREATE TABLE Movimento_Cheque_Devolvido (
    [CNPJ CPF] TEXT COLLATE NOCASE, Emitente TEXT COLLATE NOCASE, Valor CURRENCY
);

CREATE TABLE Baixa_Cheque (
    [CPF CNPJ] TEXT COLLATE NOCASE, Emitente TEXT COLLATE NOCASE, Telefone TEXT COLLATE NOCASE, Valor CURRENCY, [DATA DE EMISSAO] DATETIME
);

-- As linhas para as quais as constantes do programa apontam e os sexos que a tela de clientes
-- oferece (nenhuma tela do programa mantém a tabela Sexo).
INSERT INTO TipoPessoa (Codigo, Nome) VALUES (1, 'Física');
INSERT INTO TipoPessoa (Codigo, Nome) VALUES (2, 'Jurídica');
INSERT INTO Sexo (Codigo, Nome) VALUES (1, 'Masculino');
INSERT INTO Sexo (Codigo, Nome) VALUES (2, 'Feminino');
INSERT INTO Sexo (Codigo, Nome) VALUES (3, 'Dados não informados');
INSERT INTO EstadoCivil (Codigo, Nome) VALUES (6, 'Dados não informados');
INSERT INTO TipoTelefone (Codigo, Nome) VALUES (6, 'Dados não informados');
