-- MariaDB schema of the tables PelmeRa reads and writes (types and keys from how the code uses them).
-- Columns are taken from the program's SQL; primary keys from the WHERE clauses of BuscaChave.

CREATE TABLE IF NOT EXISTS CES_BENEF_CARGO (
  CodCargo VARCHAR(20),
  CodEmpBenef VARCHAR(20),
  CodEmpCargo VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS CES_CARGO (
  CodCargo VARCHAR(20),
  CodEmpresa VARCHAR(20),
  Denominacao VARCHAR(100),
  Habilitado SMALLINT
);

CREATE TABLE IF NOT EXISTS CES_CLASSE (
  CodClasse VARCHAR(20) NOT NULL,
  CodEmpresa VARCHAR(20) NOT NULL,
  CodGrupo VARCHAR(20) NOT NULL,
  PontosInferior SMALLINT,
  PontosSuperior VARCHAR(20),
  PRIMARY KEY (CodEmpresa, CodGrupo, CodClasse)
);

CREATE TABLE IF NOT EXISTS CES_CLASSE_CARGO (
  CodCargo VARCHAR(20) NOT NULL,
  CodClasse VARCHAR(20) NOT NULL,
  CodEmpresa VARCHAR(20) NOT NULL,
  CodGrupo VARCHAR(20) NOT NULL,
  PRIMARY KEY (CodEmpresa, CodGrupo, CodClasse, CodCargo)
);

CREATE TABLE IF NOT EXISTS CES_FAIXAS_RTG (
  Adc1Ref VARCHAR(20),
  Adc1Valor VARCHAR(20),
  Adc2Ref VARCHAR(20),
  Adc2Valor VARCHAR(20),
  CodClasse VARCHAR(20),
  CodEmpresa VARCHAR(20) NOT NULL,
  CodGrupo VARCHAR(20),
  CodPessoa INT NOT NULL,
  CodTabela VARCHAR(20),
  DataUltReajuste DATETIME,
  EnqFaixa VARCHAR(20),
  NroNivel SMALLINT,
  PercMaximo DOUBLE,
  PercMinimo DOUBLE,
  ValorMaximo DECIMAL(15,2),
  ValorMedio DECIMAL(15,2),
  ValorMinimo DECIMAL(15,2),
  ValorSalario DECIMAL(15,2),
  PRIMARY KEY (CodEmpresa, CodPessoa)
);

CREATE TABLE IF NOT EXISTS CES_GRUPO_ATIVIDADE (
  CodEmpresa VARCHAR(20) NOT NULL,
  CodGrupo VARCHAR(20) NOT NULL,
  Denominacao VARCHAR(100),
  PRIMARY KEY (CodEmpresa, CodGrupo)
);

CREATE TABLE IF NOT EXISTS CES_JOBID (
  CodigoJobId SMALLINT NOT NULL,
  Denominacao VARCHAR(100),
  Descricao1 VARCHAR(100),
  Descricao2 VARCHAR(100),
  Descricao3 VARCHAR(100),
  Descricao4 VARCHAR(100),
  Descricao5 VARCHAR(100),
  Descricao6 VARCHAR(100),
  ExtraHourControl SMALLINT,
  PRIMARY KEY (CodigoJobId)
);

CREATE TABLE IF NOT EXISTS CES_LOG_REAJUSTE (
  CodClasse VARCHAR(20),
  CodEmpresa VARCHAR(20) NOT NULL,
  CodIdentReaj VARCHAR(20) NOT NULL,
  CodPessoa INT NOT NULL,
  NivelAnterior SMALLINT,
  NivelAtual SMALLINT,
  ValorAnterior DECIMAL(15,2),
  ValorAtual DECIMAL(15,2),
  Variacao DOUBLE,
  PRIMARY KEY (CodEmpresa, CodIdentReaj, CodPessoa)
);

CREATE TABLE IF NOT EXISTS CES_LOG_REAJUSTE_HEADER (
  CodEmpresa VARCHAR(20) NOT NULL,
  CodIdentReaj VARCHAR(20) NOT NULL,
  DataIdentReaj DATETIME,
  Descricao VARCHAR(100),
  TipoReajuste SMALLINT,
  PRIMARY KEY (CodEmpresa, CodIdentReaj)
);

CREATE TABLE IF NOT EXISTS CES_QL_VAGA (
  CodCargo VARCHAR(20),
  CodEmpCargo VARCHAR(20),
  CodEmpLotacao VARCHAR(20),
  CodEmpresa VARCHAR(20),
  CodLotacao VARCHAR(20),
  CodPessoaOcupante INT,
  DataCriacao DATETIME,
  DataOcupacao DATETIME,
  Desabilitada SMALLINT,
  NroFilial SMALLINT,
  NroVaga INT,
  Ocupada SMALLINT,
  TipoPessoa VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS CES_SALARIO_ALTPROG (CodEmpresa VARCHAR(10), CodPessoa INT NOT NULL, Competencia INT NOT NULL, CodServico SMALLINT NOT NULL,
  CodCargoAtual VARCHAR(15), CodGrupoAtual VARCHAR(10), CodClasseAtual VARCHAR(10), CodTabelaAtual VARCHAR(10), VigTabelaAtual DATE, NroNivelAtual SMALLINT, SalarioAtual DOUBLE,
  CodCargoProposto VARCHAR(15), CodGrupoProposto VARCHAR(10), CodClasseProposta VARCHAR(10), CodTabelaProposta VARCHAR(10), VigTabelaProposta DATE, NroNivelProposto SMALLINT, SalarioProposto DOUBLE,
  CodMotivo VARCHAR(10), FormaDoReajuste SMALLINT, PercOuValorReajuste DOUBLE, Executado SMALLINT DEFAULT 0, PRIMARY KEY (CodPessoa, Competencia, CodServico));

CREATE TABLE IF NOT EXISTS CES_TABREF_HEADER (
  CodEmpresa VARCHAR(20) NOT NULL,
  CodGrupo VARCHAR(20) NOT NULL,
  CodTabela VARCHAR(20) NOT NULL,
  Denominacao VARCHAR(100),
  NroNiveisPorClasse SMALLINT,
  PRIMARY KEY (CodEmpresa, CodGrupo, CodTabela)
);

CREATE TABLE IF NOT EXISTS CES_TABREF_NIVEL (
  CodClasse VARCHAR(20) NOT NULL,
  CodEmpresa VARCHAR(20) NOT NULL,
  CodGrupo VARCHAR(20) NOT NULL,
  CodTabela VARCHAR(20) NOT NULL,
  DataVigencia DATETIME NOT NULL,
  NroNivel SMALLINT NOT NULL,
  TipoDelta SMALLINT,
  ValorDelta DECIMAL(15,2),
  ValorNivel DECIMAL(15,2),
  PRIMARY KEY (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel)
);

CREATE TABLE IF NOT EXISTS CES_TABREF_PARAMETRO (
  CodEmpresa VARCHAR(20),
  CodGrupo VARCHAR(20),
  CodTabela VARCHAR(20),
  nroParametro SMALLINT,
  Percentual DOUBLE
);

CREATE TABLE IF NOT EXISTS CES_TABREF_VIGENCIA (
  Ativa SMALLINT,
  CodEmpresa VARCHAR(20),
  CodGrupo VARCHAR(20),
  CodTabela VARCHAR(20),
  DataVigencia DATETIME
);

CREATE TABLE IF NOT EXISTS CES_TABSAL_HEADER (CodEmpresa VARCHAR(10) NOT NULL, CodGrupo VARCHAR(10) NOT NULL, CodTabela VARCHAR(10) NOT NULL, Denominacao VARCHAR(60), CodSindicato VARCHAR(10), BaseValor SMALLINT DEFAULT 0, NroNiveisPorClasse SMALLINT, PRIMARY KEY (CodEmpresa, CodGrupo, CodTabela));

CREATE TABLE IF NOT EXISTS CES_TABSAL_NIVEL (
  Admissional SMALLINT,
  CodClasse VARCHAR(20) NOT NULL,
  CodEmpresa VARCHAR(20) NOT NULL,
  CodGrupo VARCHAR(20) NOT NULL,
  CodTabela VARCHAR(20) NOT NULL,
  DataVigencia DATETIME NOT NULL,
  NroNivel SMALLINT NOT NULL,
  ValorNivel DECIMAL(15,2),
  PRIMARY KEY (CodEmpresa, CodGrupo, CodTabela, DataVigencia, CodClasse, NroNivel)
);

CREATE TABLE IF NOT EXISTS CES_TABSAL_VIGENCIA (CodEmpresa VARCHAR(10) NOT NULL, CodGrupo VARCHAR(10) NOT NULL, CodTabela VARCHAR(10) NOT NULL, DataVigencia DATE NOT NULL, Ativa SMALLINT DEFAULT 0, PRIMARY KEY (CodEmpresa, CodGrupo, CodTabela, DataVigencia));

CREATE TABLE IF NOT EXISTS CES_TIPO_APROVADOR (
  CodEmpresa VARCHAR(20) NOT NULL,
  CodLotacao VARCHAR(20) NOT NULL,
  CodUsuario VARCHAR(20),
  dcrCodEmpLotac VARCHAR(20),
  dcrCodEmpresa VARCHAR(20),
  NroFilial SMALLINT NOT NULL,
  TipoAprovador SMALLINT,
  PRIMARY KEY (CodEmpresa, NroFilial, CodLotacao)
);

CREATE TABLE IF NOT EXISTS COMPOSICAO_CEDULA (ccdCodIndicEconomico VARCHAR(10) NOT NULL, ccdValorFacial DOUBLE NOT NULL, ccdTpClassif SMALLINT NOT NULL, PRIMARY KEY (ccdTpClassif, ccdCodIndicEconomico, ccdValorFacial));

CREATE TABLE IF NOT EXISTS COMPOSICAO_CEDULA_INDIV (cciCodEmpresa VARCHAR(10) NOT NULL, cciCodPessoa INT NOT NULL, cciCodLinha VARCHAR(10) NOT NULL, cciCedula DOUBLE NOT NULL, cciNroCedulas DOUBLE, PRIMARY KEY (cciCodEmpresa, cciCodPessoa, cciCodLinha, cciCedula));

CREATE TABLE IF NOT EXISTS EML_CONTROLE_AVISO (ecaId INT AUTO_INCREMENT PRIMARY KEY, ecaCodPessoa INT, ecaCodUsuario VARCHAR(30), ecaTipoAviso SMALLINT, ecaTextoMens TEXT, ecaSituacao SMALLINT DEFAULT 0, ecaDataHora DATETIME);

CREATE TABLE IF NOT EXISTS ESTQ_VALE_TRANSP (
  evlCodEmpresa VARCHAR(20),
  evlCodLinha VARCHAR(20),
  evlEstoque DOUBLE,
  evlNroFilial SMALLINT
);

CREATE TABLE IF NOT EXISTS FICHAFINANC_DETALHE (
  finCaracFolha INT,
  finCodigoRubrica INT,
  finCodPessoa INT,
  finDataCompet DATETIME,
  finDtFimVigencia DATETIME,
  FINDTINICVIGENCIA DATETIME,
  finTipoFolha SMALLINT,
  finTipoFolhaSecund VARCHAR(20),
  finValorMonetario DECIMAL(15,2),
  finValorReferencia DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS FICHAFINANC_HEADER (
  fihCaracFolha VARCHAR(20),
  fihCodEmpresa VARCHAR(20),
  fihCodLotacao VARCHAR(20),
  fihCodPessoa INT,
  fihCodTime VARCHAR(20),
  fihDataCompet DATETIME,
  fihDataPagto DATETIME,
  fihDtInicVigencia DATETIME,
  fihHorasFisicas DOUBLE,
  fihNroFilial INT,
  fihSalario DECIMAL(15,2),
  fihTipoFolha SMALLINT,
  fihTipoFolhaSecund SMALLINT,
  fihTipoSalario SMALLINT
);

CREATE TABLE IF NOT EXISTS FILIAL (
  filCodEmpresa VARCHAR(20),
  filHabilitado SMALLINT,
  filNomeFilial VARCHAR(100),
  filNroFilial INT
);

CREATE TABLE IF NOT EXISTS GPRS (
  grpCodEmpresa VARCHAR(20),
  grpCodGRPS VARCHAR(20),
  grpCodGrupo VARCHAR(20),
  grpDenominacao VARCHAR(100),
  grpHabilitado SMALLINT
);

CREATE TABLE IF NOT EXISTS GRATIFICACAO (
  gtfCodEmpresa VARCHAR(20),
  gtfCodTabela VARCHAR(20),
  gtfDataVigencia DATETIME,
  gtfDenominacao VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS GRATIF_PESSOA (
  gpsAtoDesignacao VARCHAR(100),
  gpsAtoDispensa VARCHAR(100),
  gpsAtoIncorporacao VARCHAR(100),
  gpsCodGratificacao VARCHAR(20),
  gpsCodPessoa INT,
  gpsCodRubrica SMALLINT,
  gpsCodTabela VARCHAR(20),
  gpsDataFimFuncConf DATETIME,
  gpsDataIncorporacao DATETIME,
  gpsDataIniFuncConf DATETIME,
  gpsDataVigencia DATETIME,
  gpsIncorporaFuncao SMALLINT,
  gpsValorIncorporacao DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS GRATIF_VALOR (
  gvlCodCBO VARCHAR(20),
  gvlCodEmpresa VARCHAR(20),
  gvlCodGratificacao VARCHAR(20),
  gvlCodTabela VARCHAR(20),
  gvlDataVigencia DATETIME,
  gvlDenominacao VARCHAR(100),
  gvlIdFuncaoConfESocial VARCHAR(20),
  gvlValorGratificacao DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS GRUPAMENTO_RUBRICA (
  GRRCODGRUPO INT,
  grrCodigoRubrica VARCHAR(20),
  grrCodSubGrupo INT
);

CREATE TABLE IF NOT EXISTS HEADCOUNT (
  cghCodEmpresa VARCHAR(20) NOT NULL,
  cghCodLotacao VARCHAR(20) NOT NULL,
  cghCodPessoa INT NOT NULL,
  cghNroFilial SMALLINT NOT NULL,
  cghQtdAdmitidos INT,
  cghQtdAfastados INT,
  cghQtdAtivos INT,
  cghQtdDemitidos INT,
  cghQtdEspontanea INT,
  PRIMARY KEY (cghCodEmpresa, cghNroFilial, cghCodLotacao, cghCodPessoa)
);

CREATE TABLE IF NOT EXISTS HEADCOUNTCOMP (
  AgrupLotac SMALLINT,
  CodEmpresa VARCHAR(20) NOT NULL,
  CodLotacao VARCHAR(20) NOT NULL,
  CodPessoa INT NOT NULL,
  Competencia INT NOT NULL,
  NroFilial SMALLINT NOT NULL,
  QtdAdmitidos INT,
  QtdAfastados INT,
  QtdAtivos INT,
  QtdDemitidos INT,
  QtdEspontanea INT,
  Quebra SMALLINT,
  SubDivisao SMALLINT,
  PRIMARY KEY (CodEmpresa, Competencia, NroFilial, CodLotacao, CodPessoa)
);

CREATE TABLE IF NOT EXISTS HIST_AFASTAMENTO (
  hafCodPessoa INT,
  hafDataInicioAfast DATETIME,
  hafDataRetorno DATETIME,
  hafTipoAfastamento SMALLINT
);

CREATE TABLE IF NOT EXISTS HIST_AQS_VL_TRANSP (
  havAquisicao DOUBLE,
  havCodEmpresa VARCHAR(20),
  havCodLinha VARCHAR(20),
  havDtAquisicao DATETIME,
  havEstqAnt DOUBLE,
  havNroFilial SMALLINT
);

CREATE TABLE IF NOT EXISTS HIST_LOTACAO (hltCodEmpresa VARCHAR(10), hltCodPessoa INT NOT NULL, hltCodLotacao VARCHAR(20), hltNroFilial SMALLINT, hltNroRegistro INT, hltNroMatrExterno INT, hltDataEntrada DATE NOT NULL, hltTipoDocumento VARCHAR(10), hltNroDocumento VARCHAR(30), hltDataDocumento DATE, hltObservacaoDocumento VARCHAR(250), PRIMARY KEY (hltCodPessoa, hltDataEntrada));

CREATE TABLE IF NOT EXISTS HIST_SALARIO_COMPL (
  hscCodPessoa INT NOT NULL,
  hscDataAlteracao DATETIME NOT NULL,
  hscDenominacao VARCHAR(100),
  hscTipoAlteracao VARCHAR(20) NOT NULL,
  hscValor DECIMAL(15,2),
  PRIMARY KEY (hscCodPessoa, hscDataAlteracao, hscTipoAlteracao)
);

CREATE TABLE IF NOT EXISTS HIST_SALARIO_GRADE (
  hsgCodPessoa INT NOT NULL,
  hsgCondicao VARCHAR(20),
  hsgDataAlteracao DATETIME NOT NULL,
  hsgTipoAlteracao VARCHAR(20) NOT NULL,
  PRIMARY KEY (hsgCodPessoa, hsgDataAlteracao, hsgTipoAlteracao)
);

CREATE TABLE IF NOT EXISTS LINHA (
  linCodIndicEconomico VARCHAR(20),
  linCodLinha VARCHAR(20),
  linCodPrestador VARCHAR(20),
  linDenominacao VARCHAR(100),
  linHabilitado SMALLINT,
  linTipoPassagem VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS LINHA_INDIV_DATA (
  lidCodLinha VARCHAR(20),
  lidCodPessoa INT,
  lidDataCompet DATETIME,
  lidNroPassagDia SMALLINT,
  lidReserva VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS LINHA_PRECO (
  lprCodLinha VARCHAR(20),
  lprDataPreco DATETIME,
  lprFormaEntrega SMALLINT,
  lprReserva VARCHAR(20),
  lprValorPassagem DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS LINHA_PRECO_ATUAL (
  lpaCodEmpresa VARCHAR(20),
  lpaCodLinha VARCHAR(20),
  lpaValorPassagem DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS LOTACAO (
  lotCodEmpresa VARCHAR(20),
  lotCodLotacao VARCHAR(20),
  lotDenominacao VARCHAR(100),
  lotHabilitado SMALLINT
);

CREATE TABLE IF NOT EXISTS MATRICULA_EXTERNA (
  mteCandidato SMALLINT,
  mteCodAgrupMatr VARCHAR(20),
  mteCodEmpresa VARCHAR(20),
  mteCodPessoa INT,
  mteNomeExtenso VARCHAR(100),
  mteNroFilial SMALLINT,
  mteNroMatrExterno INT,
  mteUltSituacao VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS MOVIMENTO (
  movCodCentroCusto VARCHAR(20),
  movCodEmpresa VARCHAR(20),
  movCodLotacao VARCHAR(20),
  movCodPessoa INT,
  movCodRubrica VARCHAR(20),
  movDataCompetencia DATETIME,
  movDtFimVigencia DATETIME,
  movDtInicVigencial DATETIME,
  movDtLancamento DATETIME,
  movIdentProces VARCHAR(20),
  movNroFilial INT,
  movNroMatrExterno INT,
  movNroRegistro INT,
  movNroSequencial INT,
  movReferencia DOUBLE,
  movReserva VARCHAR(20),
  movTipoFolha VARCHAR(20),
  movTipoFolhaSecund VARCHAR(20),
  movValor DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS MOVIMENTO_LOTE (mltCodEmpresa VARCHAR(10) NOT NULL, mltCodLote VARCHAR(10) NOT NULL, mltDenomLote VARCHAR(60), mltDataCompetencia INT, mltDtInicVigencia DATE, mltDtFimVigencia DATE, mltTipoFolha SMALLINT, mltTipoFolhaSecund SMALLINT, mltQtdeLancamento INT, mltTotalLote DOUBLE, PRIMARY KEY (mltCodEmpresa, mltCodLote));

CREATE TABLE IF NOT EXISTS PARAMETRO_CALCULO (pclCodEmpresa VARCHAR(10) NOT NULL, pclCodFolha SMALLINT NOT NULL, pclCaracFolha SMALLINT, pclDataCompetencia INT NOT NULL, pclDtInicVigencia DATE, pclDtFimVigencia DATE, pclValidFolha SMALLINT DEFAULT 0, pclReserva VARCHAR(20), PRIMARY KEY (pclCodEmpresa, pclDataCompetencia, pclCodFolha));

CREATE TABLE IF NOT EXISTS PARAMETRO_INSTALACAO (
  parInsConteudoParam VARCHAR(100),
  parInsNomeParametro VARCHAR(100),
  parInsNroSequencial SMALLINT
);

CREATE TABLE IF NOT EXISTS PESSOA_FIS_FUNC (
  pffCausaResc VARCHAR(20),
  pffCodCargo VARCHAR(20),
  pffCodClasse VARCHAR(20),
  pffCodHorario SMALLINT,
  pffCodMotivoSaida VARCHAR(20),
  pffCodPessoa INT,
  pffCodSindicato VARCHAR(100),
  pffCodTabSalarial VARCHAR(20),
  pffDiasVlTransp SMALLINT,
  pffDtRescisao DATETIME,
  pffDtVigTabSal DATETIME,
  pffFGTSDtOpcao DATETIME,
  pffNivelSalarial SMALLINT,
  pffNroRegistro INT,
  pffPerAquisitivo DATETIME,
  pffPerAquisitivoLP DATETIME,
  pffValorSalario DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS PESSOA_FUNC (
  pfuCategTrab VARCHAR(20),
  pfuClasseContrib VARCHAR(20),
  pfuCodCentroCusto VARCHAR(20),
  pfuCodGRPS SMALLINT,
  pfuCodLotacao VARCHAR(20),
  pfuCodPessoa INT,
  pfuCodPessoaSuperv INT,
  pfuCodRecebimento VARCHAR(20),
  pfuCodTime VARCHAR(20),
  pfuDtInicioContrato DATETIME,
  pfuESCodCateg VARCHAR(20),
  pfuESGrauExp SMALLINT,
  pfuMotivoContrato VARCHAR(100),
  pfuOcorrencia VARCHAR(20),
  pfuTipoSalario VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS PESSOA_PESS (
  pesCodPessoa INT,
  pesLogin VARCHAR(100),
  pesMatrExterna VARCHAR(20),
  pesNomeExtenso VARCHAR(100),
  pesNroFilial SMALLINT,
  pesTipoPessoa VARCHAR(20),
  pesUserId VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS PRESTADOR_BENEFICIO (
  PRSCODEMPRESA VARCHAR(20),
  prsCodPrestador VARCHAR(20),
  prsHabilitado SMALLINT,
  prsRazaoSocial VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS PROJETO_TIME (
  codTime VARCHAR(20),
  Denominacao VARCHAR(100),
  Habilitado SMALLINT
);

CREATE TABLE IF NOT EXISTS RELATORIO_ESPECIAL (rlsNroModulo SMALLINT NOT NULL, rlsCodRelatorio VARCHAR(10) NOT NULL, rlsTitulo VARCHAR(80), rlsArquivo VARCHAR(60), PRIMARY KEY (rlsNroModulo, rlsCodRelatorio));

CREATE TABLE IF NOT EXISTS RESUMO_SALARIAL (
  crsCodEmpresa VARCHAR(20) NOT NULL,
  crsCodLotacao VARCHAR(20) NOT NULL,
  crsCodPessoa INT NOT NULL,
  crsNroFilial INT NOT NULL,
  crsQtdAdmissao INT,
  crsQtdAltSalar INT,
  crsQtdDemissao INT,
  crsQtdMesAnt INT,
  crsQtdPromocao INT,
  crsVlrAdmissao DECIMAL(15,2),
  crsVlrAltSalar DECIMAL(15,2),
  crsVlrDemissao DECIMAL(15,2),
  crsVlrMesAnt DECIMAL(15,2),
  crsVlrPromocao DECIMAL(15,2),
  PRIMARY KEY (crsCodEmpresa, crsNroFilial, crsCodLotacao, crsCodPessoa)
);

CREATE TABLE IF NOT EXISTS RGL_GRUPO_HORARIO (
  ChMensal DOUBLE,
  CodEmpresa VARCHAR(20),
  CodGrupo VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS RGL_HISTORICO_SALARIAL (
  CodPessoa INT NOT NULL,
  DataAlteracao DATETIME NOT NULL,
  CodMotivo VARCHAR(20) NOT NULL,
  DataAltOriginal DATETIME,
  CodEmpresaCargo VARCHAR(20),
  CodCargo VARCHAR(20),
  Denominacao VARCHAR(100),
  CodGrupo VARCHAR(20),
  CodClasse VARCHAR(20),
  CodTabela VARCHAR(20),
  DataVigencia DATETIME,
  NroNivel SMALLINT,
  ValorSalario DECIMAL(15,2),
  VariacaoPercentual DOUBLE,
  CodEmpresa VARCHAR(20),
  NroFilial SMALLINT,
  NroMatricula INT,
  NroRegistro INT,
  PRIMARY KEY (CodPessoa, DataAlteracao, CodMotivo)
);

CREATE TABLE IF NOT EXISTS RGL_HISTORICO_GRATIFICACAO (
  CodPessoa INT NOT NULL,
  DataAlteracao DATETIME NOT NULL,
  CodMotivo VARCHAR(20) NOT NULL,
  CodEmpresaCargo VARCHAR(20),
  CodTabela VARCHAR(20) NOT NULL,
  CodGratificacao VARCHAR(20) NOT NULL,
  DataVigencia DATETIME,
  Denominacao VARCHAR(100),
  ValorGratificacao DECIMAL(15,2),
  VariacaoPercentual DOUBLE,
  CodEmpresa VARCHAR(20),
  NroFilial SMALLINT,
  NroMatricula INT,
  NroRegistro INT,
  CodRubrica VARCHAR(20),
  AtoDesignacao VARCHAR(100),
  AtoDispensa VARCHAR(100),
  AtoIncorporacao VARCHAR(100),
  IncorporaFuncao SMALLINT,
  DataIniFuncConf DATETIME,
  DataFimFuncConf DATETIME,
  DataIncorporacao DATETIME,
  ValorIncorporacao DECIMAL(15,2),
  PRIMARY KEY (CodPessoa, DataAlteracao, CodMotivo, CodTabela, CodGratificacao)
);

CREATE TABLE IF NOT EXISTS RGL_HIST_SALARIAL_DOC (
  CodMotivo VARCHAR(20),
  CodPessoa INT,
  DATAALTERACAO DATETIME,
  DataDocumento DATETIME,
  NroDocumento INT,
  Observacao VARCHAR(100),
  TipoDocumento SMALLINT
);

CREATE TABLE IF NOT EXISTS RGL_HORARIO (
  CodEmpresa VARCHAR(20),
  CodGrupo VARCHAR(20),
  CodHorario VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS RGL_HORARIO_CALENDARIO (
  CodEmpresa VARCHAR(20),
  CodGrupo VARCHAR(20),
  Dia DATETIME,
  TipoOcorrencia SMALLINT
);

CREATE TABLE IF NOT EXISTS RGL_LOG_APROVACAO (
  AvalDesemp0 VARCHAR(20),
  AvalDesemp1 VARCHAR(20),
  AvalDesemp2 VARCHAR(20),
  AvalDesemp3 VARCHAR(20),
  CodCargo VARCHAR(20),
  CodClasse VARCHAR(20),
  CodEmpresa VARCHAR(20),
  CodEmpresaCargo VARCHAR(20),
  CodGrupo VARCHAR(20),
  CodMotivo VARCHAR(20),
  CodPessoa INT NOT NULL,
  CodTabela VARCHAR(20),
  DATAALTERACAO DATETIME,
  DataAltOriginal DATETIME,
  DataVigencia DATETIME,
  Denominacao VARCHAR(100),
  LogPessoal0 VARCHAR(20),
  LogPessoal1 VARCHAR(20),
  LogPessoal2 VARCHAR(20),
  LogPessoal3 VARCHAR(20),
  NroFilial SMALLINT,
  NroMatricula INT,
  NroNivel SMALLINT,
  NroRegistro INT,
  UsuarioAprovador01 VARCHAR(20),
  UsuarioAprovador02 VARCHAR(20),
  UsuarioAprovador03 VARCHAR(20),
  ValorSalario DECIMAL(15,2),
  VariacaoPercentual DOUBLE,
  PRIMARY KEY (CodPessoa)
);

CREATE TABLE IF NOT EXISTS RUBRICA (
  rubCodEmpresa VARCHAR(20),
  rubCodFolhaPadrao VARCHAR(20),
  rubCodigoRubrica VARCHAR(20),
  rubDenominacao VARCHAR(100),
  rubHabilitada SMALLINT,
  rubReferMaxima DOUBLE,
  rubReferMinima DOUBLE,
  rubTipo VARCHAR(20),
  rubValorMaximo DECIMAL(15,2),
  rubValorMinimo DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS RUBRICA_VINCULO (
  rbvCodEmpresa VARCHAR(20),
  rbvCodRubrica VARCHAR(20),
  rbvNome VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS SINDICATO (
  sinCodSindicato VARCHAR(100),
  sinHabilitado SMALLINT,
  sinNomeSindicato VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS SIS_PERFIL_FILIAL (
  CodEmpresa VARCHAR(20),
  CodPerfil VARCHAR(20),
  NroFilial SMALLINT
);

CREATE TABLE IF NOT EXISTS SIS_USUARIO_PERFIL (
  CodPerfil VARCHAR(20),
  CodUsuario VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS SITUACAO (
  cadCodDetAssunto VARCHAR(20),
  cadDenominacao VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS SITUACAO_PESSOA (
  sitCodPessoa INT,
  sitCodSituacao VARCHAR(20),
  sitDataFim DATETIME,
  sitDatainicio DATETIME
);

CREATE TABLE IF NOT EXISTS SOLIC_ALTERACAO_SALARIO (
  sasCodAprovador INT,
  sasCodCargo VARCHAR(20),
  sasCodRequisitado INT NOT NULL,
  sasCodRequisitante INT NOT NULL,
  sasDataAprovacao DATETIME,
  sasDataProgramada DATETIME,
  sasDataRequisicao DATETIME,
  sasNroNivel INT,
  sasObservacao1 VARCHAR(100),
  sasObservacao2 VARCHAR(100),
  sasObservacao3 VARCHAR(100),
  sasObservacao4 VARCHAR(100),
  sasSalario DECIMAL(15,2),
  sasSituacao SMALLINT,
  PRIMARY KEY (sasCodRequisitante, sasCodRequisitado)
);

CREATE TABLE IF NOT EXISTS TIPOFOLHA (
  tflCodFolha VARCHAR(20),
  tflFolhaConsolidadora INT
);

CREATE TABLE IF NOT EXISTS TIPO_FOLHA (
  tpfCodEmpresa VARCHAR(20),
  tpfCodFolha VARCHAR(20),
  tpfCodRecebimento VARCHAR(20),
  tpfDenominacao VARCHAR(100),
  tpfFolhaBeneficio VARCHAR(20),
  tpfTipoFolha SMALLINT,
  tpfTipoPessoa SMALLINT,
  tpfTipoSalario SMALLINT
);

CREATE TABLE IF NOT EXISTS TIPO_PESSOA (
  tppCodAgrupMatr VARCHAR(20),
  tppCodTipoPessoa VARCHAR(20),
  tppDenominacao VARCHAR(100),
  tppPesFisCadastro VARCHAR(20),
  tppPosAgrupMatr VARCHAR(20),
  tppTipoFisJur SMALLINT,
  tppTipoVinculo SMALLINT
);

CREATE TABLE IF NOT EXISTS VALE_TRANSP_INDIV (
  VTICODEMPRESA VARCHAR(20),
  vtiCodLinha VARCHAR(20),
  vtiCodPessoa INT,
  vtiQtdeVales DOUBLE,
  vtiValorVales DECIMAL(15,2)
);

-- ---------------------------------------------------------------------------------------------
-- The suite's own tables used by its library code: users and their companies, privileges,
-- module and system options, audit trail, messages, customisations.
-- ---------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS EMPRESA (
  empCodEmpresa VARCHAR(20) NOT NULL PRIMARY KEY,
  empRazaoSocial VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS CR_USUARIO (
  usrCodigo VARCHAR(20) NOT NULL PRIMARY KEY,
  usrNome VARCHAR(100),
  usrNivel SMALLINT,
  usrNomeNivel VARCHAR(100),
  usrPrivilegioNivel VARCHAR(100),
  usrMostraTitulo SMALLINT,
  usrGeraTrilha SMALLINT,
  usrTempoInatividade INT,
  usrRestricaoHorario SMALLINT
);

CREATE TABLE IF NOT EXISTS CR_USUARIO_EMPRESA (
  usrCodigo VARCHAR(20) NOT NULL,
  empCodigo VARCHAR(20) NOT NULL,
  tipoRestricao SMALLINT,
  PRIMARY KEY (usrCodigo, empCodigo)
);

CREATE TABLE IF NOT EXISTS CR_USUARIO_ACESSO (
  usrCodigo VARCHAR(20) NOT NULL,
  CodEmpresa VARCHAR(20) NOT NULL,
  NroFilial SMALLINT NOT NULL,
  CodLotacao VARCHAR(20) NOT NULL,
  PRIMARY KEY (usrCodigo, CodEmpresa, NroFilial, CodLotacao)
);

CREATE TABLE IF NOT EXISTS CR_USUARIO_HORARIO (
  usrCodigo VARCHAR(20) NOT NULL,
  diaSemana SMALLINT NOT NULL,
  horaInicio VARCHAR(8),
  horaFim VARCHAR(8),
  PRIMARY KEY (usrCodigo, diaSemana)
);

CREATE TABLE IF NOT EXISTS CR_RECURSO_USUARIO (
  modulo SMALLINT NOT NULL,
  usrCodigo VARCHAR(20) NOT NULL,
  recurso VARCHAR(40) NOT NULL,
  privilegio VARCHAR(20),
  PRIMARY KEY (modulo, usrCodigo, recurso)
);

CREATE TABLE IF NOT EXISTS CR_MODULO (
  modCodigo SMALLINT NOT NULL PRIMARY KEY,
  modVersao VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS CR_OPCAO_MODULO (
  modulo SMALLINT NOT NULL,
  opcao SMALLINT NOT NULL,
  descricao VARCHAR(100),
  valor VARCHAR(100),
  PRIMARY KEY (modulo, opcao)
);

CREATE TABLE IF NOT EXISTS CR_OPCAO_SISTEMA (
  grupo VARCHAR(40) NOT NULL,
  opcao VARCHAR(40) NOT NULL,
  valor VARCHAR(100),
  PRIMARY KEY (grupo, opcao)
);

CREATE TABLE IF NOT EXISTS CR_PARAMETRO_SISTEMA (
  tipo SMALLINT NOT NULL,
  nroParametro SMALLINT NOT NULL,
  valor VARCHAR(100),
  PRIMARY KEY (tipo, nroParametro)
);

CREATE TABLE IF NOT EXISTS CR_MASCARA_EDICAO (
  nroMascara SMALLINT NOT NULL,
  escopo VARCHAR(20) NOT NULL,
  mascara VARCHAR(40),
  formato VARCHAR(40),
  PRIMARY KEY (nroMascara, escopo)
);

CREATE TABLE IF NOT EXISTS CR_EMPRESA_COMPARTILHA (
  empCodEmpresa VARCHAR(20) NOT NULL PRIMARY KEY,
  ecpCargo VARCHAR(20),
  ecpLotacao VARCHAR(20),
  ecpTabSalar VARCHAR(20),
  ecpRubrica VARCHAR(20),
  ecpTpFolha VARCHAR(20),
  ecpPrestador VARCHAR(20),
  ecpBeneficio VARCHAR(20),
  ecpHorario VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS CR_ESTRUTURA_LOTACAO (
  codEmpresa VARCHAR(20) NOT NULL,
  nivel SMALLINT NOT NULL,
  tamanho SMALLINT,
  PRIMARY KEY (codEmpresa, nivel)
);

CREATE TABLE IF NOT EXISTS CR_CARACTERISTICA (
  carCodigo VARCHAR(20) NOT NULL,
  carItem VARCHAR(20) NOT NULL,
  carDescricao VARCHAR(100),
  PRIMARY KEY (carCodigo, carItem)
);

CREATE TABLE IF NOT EXISTS CR_EVENTO_PENDENTE (
  CodEmpresa VARCHAR(20) NOT NULL,
  Evento VARCHAR(40) NOT NULL,
  DataAlteracao DATETIME,
  PRIMARY KEY (CodEmpresa, Evento)
);

CREATE TABLE IF NOT EXISTS CR_CUSTOMIZACAO (
  cusCodigo VARCHAR(20) NOT NULL PRIMARY KEY,
  cusModulo SMALLINT,
  cusCustomID VARCHAR(20),
  cusNome VARCHAR(100),
  cusScript TEXT
);

CREATE TABLE IF NOT EXISTS CR_AUDITORIA (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  data DATETIME,
  usuario VARCHAR(20),
  empresa VARCHAR(20),
  modulo SMALLINT,
  texto VARCHAR(1000)
);

CREATE TABLE IF NOT EXISTS CR_MENSAGEM (
  numero INT NOT NULL PRIMARY KEY,
  texto VARCHAR(1000)
);

-- added by colab: o76FaixasRTGNv.Salva writes CES_FAIXAS_RTG.RTG
ALTER TABLE CES_FAIXAS_RTG ADD COLUMN IF NOT EXISTS RTG DOUBLE;

-- added by cadastros
-- Job Id description: the screen takes up to 1490 characters, kept in six columns of 250.
ALTER TABLE CES_JOBID MODIFY Descricao1 VARCHAR(250), MODIFY Descricao2 VARCHAR(250), MODIFY Descricao3 VARCHAR(250),
  MODIFY Descricao4 VARCHAR(250), MODIFY Descricao5 VARCHAR(250), MODIFY Descricao6 VARCHAR(250);
-- Positions: the columns the position screen reads and writes through o76CadCargos.
ALTER TABLE CES_CARGO ADD COLUMN IF NOT EXISTS DenomEstrangeira VARCHAR(100), ADD COLUMN IF NOT EXISTS CodCBO VARCHAR(20),
  ADD COLUMN IF NOT EXISTS CodCBO2002 VARCHAR(20), ADD COLUMN IF NOT EXISTS MenorAprendiz SMALLINT,
  ADD COLUMN IF NOT EXISTS ElegivelFuncConf SMALLINT,
  ADD COLUMN IF NOT EXISTS NIntegraESocial SMALLINT, ADD COLUMN IF NOT EXISTS ESindCargoPublico SMALLINT,
  ADD COLUMN IF NOT EXISTS Carreira VARCHAR(20), ADD COLUMN IF NOT EXISTS NrLei VARCHAR(12), ADD COLUMN IF NOT EXISTS ESDtLei DATE,
  ADD COLUMN IF NOT EXISTS SitCargo SMALLINT, ADD COLUMN IF NOT EXISTS ContagemEsp SMALLINT,
  ADD COLUMN IF NOT EXISTS DedicExcl SMALLINT, ADD COLUMN IF NOT EXISTS AcumCargo SMALLINT;

-- added by rel
-- Competences are yyyymm numbers: the reports and the salary summary compare fihDataCompet = 202612.
ALTER TABLE FICHAFINANC_HEADER MODIFY fihDataCompet INT;

-- added by rea
-- Band tables picked in f76SelecaoTabFaixa (company code or the shared "000"); a band: its upper
-- limit and the raise percentage (CR_fEnquadraValor).
CREATE TABLE IF NOT EXISTS TABELA_HEADER (tabCodEmpresa VARCHAR(10) NOT NULL, tabCodTabela VARCHAR(10) NOT NULL, tabDenominacao VARCHAR(60), PRIMARY KEY (tabCodEmpresa, tabCodTabela));
CREATE TABLE IF NOT EXISTS TABELA_FAIXA (tbfCodEmpresa VARCHAR(10) NOT NULL, tbfCodTabela VARCHAR(10) NOT NULL, tbfDtInicVigencia DATE NOT NULL, tbfDtFimVigencia DATE, tbfValorFaixa DECIMAL(15,2) NOT NULL, tbfPercentual DOUBLE, PRIMARY KEY (tbfCodEmpresa, tbfCodTabela, tbfDtInicVigencia, tbfValorFaixa));

-- added by vt
-- Payroll movements of the VT posting (oMovimento): the competence is a yyyymm number.
ALTER TABLE MOVIMENTO MODIFY movDataCompetencia INT;
-- The Folha de Benefícios criterion sums FICHAFINANC_DETALHE by finDataCompet = yyyymm.
ALTER TABLE FICHAFINANC_DETALHE MODIFY finDataCompet INT;
-- The schedule-group criterion takes the VT days of the person's schedule group.
ALTER TABLE RGL_GRUPO_HORARIO ADD COLUMN IF NOT EXISTS DiasValeTransporte SMALLINT;
