-- Manager: creation script of the system database (run by ConfiguraBD, "Executar Script Criação").
-- Status codes: see each table. Money is DECIMAL(18,2); quantities DECIMAL(18,2).

-- Patios: StaPatio 1 Ativo, 2 Inativo
CREATE TABLE Patio (
    CodPatio Int IDENTITY(1,1) PRIMARY KEY,
    NomPatio NVARCHAR(100) NOT NULL,
    StaPatio INT NOT NULL DEFAULT 1
)
GO

-- Boxes: StaBox 1 Ativo, 2 Inativo; CodItem = price item of the box (Item.StaItem 4);
-- ChkDefault = the "Padrao" items (StaItem 3) go into each new comanda of the box
CREATE TABLE Box (
    CodBox Int IDENTITY(1,1) PRIMARY KEY,
    NomBox NVARCHAR(100) NOT NULL,
    StaBox INT NOT NULL DEFAULT 1,
    CodItem INT NULL,
    ChkDefault BIT NOT NULL DEFAULT 0
)
GO

-- Patio x Box: StaPatioBox 1 Ativo, 2 Inativo (frmDesativarBox, reason in DesMensagem).
-- Taken or free is not stored: a box is taken while an open comanda (StaComanda 1) is on it.
CREATE TABLE PatioBox (
    CodPatioBox Int IDENTITY(1,1) PRIMARY KEY,
    CodPatio INT NOT NULL,
    CodBox INT NOT NULL,
    StaPatioBox INT NOT NULL DEFAULT 1,
    DesMensagem NVARCHAR(255) NULL
)
GO

-- Items: StaItem 1 Ativo, 2 Inativo, 3 Padrao, 4 Preço do Box, 5 Derivado, 6 Outros;
-- DesMedida = unit (cboMedida); ChkEstoque = keeps stock; ChkItemPendente = goes to the pending list
CREATE TABLE Item (
    CodItem Int IDENTITY(1,1) PRIMARY KEY,
    NomItem NVARCHAR(100) NOT NULL,
    StaItem INT NOT NULL DEFAULT 1,
    DesMedida NVARCHAR(50) NULL,
    ValItem DECIMAL(18,2) NOT NULL DEFAULT 0,
    CodBarras NVARCHAR(50) NULL,
    ChkEstoque BIT NOT NULL DEFAULT 0,
    ChkItemPendente BIT NOT NULL DEFAULT 0
)
GO

-- Stock history: StaAcao 'E' entrada, 'S' saida; stock of an item = sum of E less sum of S
CREATE TABLE HistoricoEstoque (
    CodHistorico Int IDENTITY(1,1) PRIMARY KEY,
    CodItem INT NOT NULL,
    QtdItem DECIMAL(18,2) NOT NULL,
    StaAcao CHAR(1) NOT NULL,
    DatHistorico DATETIME NOT NULL
)
GO

-- Compound items: the derived item (StaItem 5) consumes QtdPreparo of CodItem per unit sold
CREATE TABLE ItemComposto (
    CodComposto Int IDENTITY(1,1) PRIMARY KEY,
    CodItemDerivado INT NOT NULL,
    CodItem INT NOT NULL,
    QtdPreparo DECIMAL(18,2) NOT NULL
)
GO

-- Payment types: StaTipoPagamento 1 Ativo, 2 Inativo
CREATE TABLE TipoPagamento (
    CodTipoPagamento Int IDENTITY(1,1) PRIMARY KEY,
    NomTipoPagamento NVARCHAR(100) NOT NULL,
    StaTipoPagamento INT NOT NULL DEFAULT 1
)
GO

-- Users (the attendants): StaUsuario 1 Ativo, 2 Inativo; TipUsuario 1 Normal, 2 Gerente
CREATE TABLE Usuario (
    CodUsuario Int IDENTITY(1,1) PRIMARY KEY,
    NomUsuario NVARCHAR(100) NOT NULL,
    SenUsuario NVARCHAR(50) NULL,
    StaUsuario INT NOT NULL DEFAULT 1,
    TipUsuario INT NOT NULL DEFAULT 1
)
GO

-- Menus allowed per user (AssociacaoMenu): NomMenu = name of the main window's menu item
CREATE TABLE UsuarioMenu (
    CodUsuarioMenu Int IDENTITY(1,1) PRIMARY KEY,
    CodUsuario INT NOT NULL,
    NomMenu NVARCHAR(100) NOT NULL
)
GO

-- Cash sessions: StaMovimento 1 Aberto, 2 Fechado, 3 Baixado; the figures are stored when it is
-- closed (frmFecharCaixa) and read back by frmRelFechamento
CREATE TABLE Movimento (
    CodMovimento Int IDENTITY(1,1) PRIMARY KEY,
    DatAbertura DATETIME NOT NULL,
    DatFechamento DATETIME NULL,
    DatBaixa DATETIME NULL,
    StaMovimento INT NOT NULL DEFAULT 1,
    QtdComandas INT NOT NULL DEFAULT 0,
    QtdAbertas INT NOT NULL DEFAULT 0,
    QtdCanceladas INT NOT NULL DEFAULT 0,
    QtdCarros INT NOT NULL DEFAULT 0,
    ValDesconto DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValAcrescimo DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValTotalGeral DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValTroco DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValPago DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValLancamentos DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValTotalCaixa DECIMAL(18,2) NOT NULL DEFAULT 0
)
GO

-- Comandas: StaComanda 1 Aberta, 2 Fechada, 3 Cancelada; QtdPermanencia in hours
CREATE TABLE Comanda (
    CodComanda Int IDENTITY(1,1) PRIMARY KEY,
    CodMovimento INT NOT NULL,
    CodPatio INT NOT NULL,
    CodBox INT NOT NULL,
    NomCliente NVARCHAR(100) NULL,
    DesPlaca NVARCHAR(20) NULL,
    QtdCliente INT NOT NULL DEFAULT 1,
    DesObservacao NVARCHAR(500) NULL,
    CodUsuario INT NULL,
    CodTipoPagamento INT NULL,
    DatEntrada DATETIME NOT NULL,
    DatSaida DATETIME NULL,
    QtdPermanencia INT NOT NULL DEFAULT 0,
    ValDesconto DECIMAL(18,2) NOT NULL DEFAULT 0,
    PorDesconto DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValAcrescimo DECIMAL(18,2) NOT NULL DEFAULT 0,
    PorAcrescimo DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValTotal DECIMAL(18,2) NOT NULL DEFAULT 0,
    ValPago DECIMAL(18,2) NOT NULL DEFAULT 0,
    StaComanda INT NOT NULL DEFAULT 1
)
GO

-- Comanda items: ValItem = unit value when added; StaItemEntregue 0 pendente, 1 entregue
CREATE TABLE ComandaItem (
    CodComandaItem Int IDENTITY(1,1) PRIMARY KEY,
    CodComanda INT NOT NULL,
    CodItem INT NOT NULL,
    QtdItem DECIMAL(18,2) NOT NULL,
    ValItem DECIMAL(18,2) NOT NULL,
    StaItemEntregue INT NOT NULL DEFAULT 1,
    DatComandaItem DATETIME NOT NULL
)
GO

-- Cash entries of a session
CREATE TABLE Lancamento (
    CodLancamento Int IDENTITY(1,1) PRIMARY KEY,
    CodMovimento INT NOT NULL,
    DesLancamento NVARCHAR(100) NOT NULL,
    ValLancamento DECIMAL(18,2) NOT NULL,
    DatLancamento DATETIME NOT NULL
)
GO

-- Settings of frmConfiguracao: one row per control, Chave = the control's name
-- (chkPlaca, optLivre3, txtMinuto, cboPortaComunicacao, txtLinhaCabecalho1, ...), Valor = its value
CREATE TABLE Configuracao (
    Chave NVARCHAR(100) NOT NULL PRIMARY KEY,
    Valor NVARCHAR(4000) NULL
)
GO
