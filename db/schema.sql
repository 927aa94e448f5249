-- NovoEstagio's database: every table and stored procedure the program uses.
-- Each procedure declares its parameters in the order that M_Funcoes adds them
-- (MySql.Data runs with CheckParameters=false, so they are passed by position).
CREATE DATABASE IF NOT EXISTS renvero_SetorEstagioCALRIRIO;
CREATE USER IF NOT EXISTS 'novoestagio'@'localhost' IDENTIFIED BY 'novoestagio';
CREATE USER IF NOT EXISTS 'novoestagio'@'127.0.0.1' IDENTIFIED BY 'novoestagio';
GRANT ALL PRIVILEGES ON renvero_SetorEstagioCALRIRIO.* TO 'novoestagio'@'localhost';
GRANT ALL PRIVILEGES ON renvero_SetorEstagioCALRIRIO.* TO 'novoestagio'@'127.0.0.1';
USE renvero_SetorEstagioCALRIRIO;

CREATE TABLE usuarios (
  id INT AUTO_INCREMENT PRIMARY KEY,
  usuario VARCHAR(100) NOT NULL,
  senha VARCHAR(100) NOT NULL,
  permissao VARCHAR(10) NOT NULL,
  ativo INT NOT NULL DEFAULT 1
);

DELIMITER //

CREATE PROCEDURE validaUsuario(IN ver_usuario VARCHAR(100), IN ver_senha VARCHAR(100),
                               IN ver_permissao INT, OUT ver_msg VARCHAR(100))
BEGIN
  -- A scalar subquery, not SELECT ... INTO: no row there raises warning 1329, on which MySql.Data 6.9.12
  -- fails (NullReferenceException) when it closes the call.
  SET ver_msg = (SELECT permissao FROM usuarios
                  WHERE usuario = ver_usuario AND senha = ver_senha AND ativo = 1 LIMIT 1);
  IF ver_msg IS NULL THEN SET ver_msg = 'dados incorretos'; END IF;
END //

CREATE PROCEDURE VerUsuarioExiste(IN ver_usuario VARCHAR(100), OUT ver_msg VARCHAR(100),
                                  OUT ver_msg2 VARCHAR(100))
BEGIN
  SET ver_msg2 = (SELECT permissao FROM usuarios WHERE usuario = ver_usuario LIMIT 1);
  IF ver_msg2 IS NULL THEN
    SET ver_msg = 'manda ver', ver_msg2 = 'aa';
  ELSE
    SET ver_msg = 'usuario existente';
  END IF;
END //

CREATE PROCEDURE GravarUsuario(IN ver_id INT, IN ver_usuario VARCHAR(100), IN ver_senha VARCHAR(100),
                               IN ver_permissao VARCHAR(10), IN ver_ativo INT, OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO usuarios (usuario, senha, permissao, ativo)
    VALUES (ver_usuario, ver_senha, ver_permissao, ver_ativo);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE usuarios SET usuario = ver_usuario, senha = ver_senha, permissao = ver_permissao,
                        ativo = ver_ativo WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

DELIMITER ;

-- ---------------------------------------------------------------------------------------------
-- Cursos, coordenadores, agentes, seguradoras, apólices, motivos de atendimento
-- ---------------------------------------------------------------------------------------------

CREATE TABLE cursos (
  id INT AUTO_INCREMENT PRIMARY KEY,
  curso VARCHAR(150) NOT NULL,
  portariaMEC VARCHAR(100) NOT NULL DEFAULT '',
  coordenador VARCHAR(150) NOT NULL DEFAULT '',
  horasEstagio INT NOT NULL DEFAULT 0,
  perAutObrigatorio INT NOT NULL DEFAULT 0,
  perAutNaoObrigatorio INT NOT NULL DEFAULT 0,
  jorObrig INT NOT NULL DEFAULT 0,
  jorNaoObrig INT NOT NULL DEFAULT 0,
  ativo INT NOT NULL DEFAULT 1,
  PrmtDispensa INT NOT NULL DEFAULT 0,
  PrmtAproveitamento INT NOT NULL DEFAULT 0
);

-- One row per course of a coordinator (idCurso1), or one row with todosCursos = 1.
CREATE TABLE coordenadores (
  id INT AUTO_INCREMENT PRIMARY KEY,
  idusuario INT NOT NULL,
  todosCursos INT NOT NULL DEFAULT 0,
  idCurso1 INT NOT NULL DEFAULT 0,
  idCurso2 INT NOT NULL DEFAULT 0,
  idCurso3 INT NOT NULL DEFAULT 0
);

CREATE TABLE agentes (
  CNPJ_AgenteInt VARCHAR(18) PRIMARY KEY,
  AgenteInt VARCHAR(150) NOT NULL DEFAULT '',
  assinado VARCHAR(20) NOT NULL DEFAULT '',
  dtAssinatura DATE NULL,
  dtVigencia DATE NULL,
  nomeContato VARCHAR(150) NOT NULL DEFAULT '',
  emailContato VARCHAR(150) NOT NULL DEFAULT '',
  fone1Contato VARCHAR(20) NOT NULL DEFAULT '',
  fone2Contato VARCHAR(20) NOT NULL DEFAULT '',
  atvo INT NOT NULL DEFAULT 1,
  logUsuario INT NOT NULL DEFAULT 0
);
-- The school itself: TCEs and policies without an integration agent point to it.
INSERT INTO agentes (CNPJ_AgenteInt, AgenteInt, atvo) VALUES ('00000000000000', '', 0);

CREATE TABLE seguradoras (
  id INT AUTO_INCREMENT PRIMARY KEY,
  seguradora VARCHAR(150) NOT NULL
);

CREATE TABLE apolices (
  id INT AUTO_INCREMENT PRIMARY KEY,
  idSeguradora INT NOT NULL,
  numApolice VARCHAR(60) NOT NULL,
  tipoVinculo VARCHAR(20) NOT NULL,
  CNPJagenteInt VARCHAR(18) NOT NULL DEFAULT '00000000000000',
  vigenciaDE DATE NULL,
  vigenciaATE DATE NULL,
  logUsuario INT NOT NULL DEFAULT 0
);

CREATE TABLE atendimentomotivo (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  motivo VARCHAR(150) NOT NULL,
  ativo INT NOT NULL DEFAULT 1
);

DELIMITER //

CREATE PROCEDURE GravarCoord(IN ver_id INT, IN ver_idUser INT, IN ver_tdsCursos INT, IN ver_idCurso1 INT,
                             IN ver_idCurso2 INT, IN ver_idCurso3 INT, OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO coordenadores (idusuario, todosCursos, idCurso1, idCurso2, idCurso3)
    VALUES (ver_idUser, ver_tdsCursos, ver_idCurso1, ver_idCurso2, ver_idCurso3);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE coordenadores SET idusuario = ver_idUser, todosCursos = ver_tdsCursos, idCurso1 = ver_idCurso1,
                             idCurso2 = ver_idCurso2, idCurso3 = ver_idCurso3 WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

-- ver_licencaSoftware (My.Settings.licencaUso) is sent by the program and not stored.
CREATE PROCEDURE GravarCurso(IN ver_id INT, IN ver_curso VARCHAR(150), IN ver_portaria VARCHAR(100),
                             IN ver_coord VARCHAR(150), IN ver_horas INT, IN ver_obrg INT, IN ver_nobrg INT,
                             IN ver_jorObrig INT, IN ver_jorNaoObrig INT, IN ver_ativo INT,
                             IN ver_PrmtDispensa INT, IN ver_PrmtAproveitamento INT,
                             IN ver_licencaSoftware VARCHAR(100), OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO cursos (curso, portariaMEC, coordenador, horasEstagio, perAutObrigatorio, perAutNaoObrigatorio,
                        jorObrig, jorNaoObrig, ativo, PrmtDispensa, PrmtAproveitamento)
    VALUES (ver_curso, ver_portaria, ver_coord, ver_horas, ver_obrg, ver_nobrg,
            ver_jorObrig, ver_jorNaoObrig, ver_ativo, ver_PrmtDispensa, ver_PrmtAproveitamento);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE cursos SET curso = ver_curso, portariaMEC = ver_portaria, coordenador = ver_coord,
                      horasEstagio = ver_horas, perAutObrigatorio = ver_obrg, perAutNaoObrigatorio = ver_nobrg,
                      jorObrig = ver_jorObrig, jorNaoObrig = ver_jorNaoObrig, ativo = ver_ativo,
                      PrmtDispensa = ver_PrmtDispensa, PrmtAproveitamento = ver_PrmtAproveitamento
     WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

-- New or not by the CNPJ. The forms send 1900-01-01 for an empty date: stored as NULL.
CREATE PROCEDURE GravarAgente(IN ver_CNPJ VARCHAR(18), IN ver_AgenteInt VARCHAR(150), IN ver_assinado VARCHAR(20),
                              IN ver_dtAssinatura DATE, IN ver_dtVigencia DATE, IN ver_nomeContato VARCHAR(150),
                              IN ver_emailContato VARCHAR(150), IN ver_fone1Contato VARCHAR(20),
                              IN ver_fone2Contato VARCHAR(20), IN ver_atvo INT, IN ver_logUsuario INT,
                              OUT ver_msg VARCHAR(100))
BEGIN
  IF EXISTS (SELECT 1 FROM agentes WHERE CNPJ_AgenteInt = ver_CNPJ) THEN
    UPDATE agentes SET AgenteInt = ver_AgenteInt, assinado = ver_assinado,
                       dtAssinatura = NULLIF(ver_dtAssinatura, '1900-01-01'),
                       dtVigencia = NULLIF(ver_dtVigencia, '1900-01-01'),
                       nomeContato = ver_nomeContato, emailContato = ver_emailContato,
                       fone1Contato = ver_fone1Contato, fone2Contato = ver_fone2Contato,
                       atvo = ver_atvo, logUsuario = ver_logUsuario
     WHERE CNPJ_AgenteInt = ver_CNPJ;
    SET ver_msg = 'alterado';
  ELSE
    INSERT INTO agentes (CNPJ_AgenteInt, AgenteInt, assinado, dtAssinatura, dtVigencia, nomeContato, emailContato,
                         fone1Contato, fone2Contato, atvo, logUsuario)
    VALUES (ver_CNPJ, ver_AgenteInt, ver_assinado, NULLIF(ver_dtAssinatura, '1900-01-01'),
            NULLIF(ver_dtVigencia, '1900-01-01'), ver_nomeContato, ver_emailContato,
            ver_fone1Contato, ver_fone2Contato, ver_atvo, ver_logUsuario);
    SET ver_msg = 'gravado';
  END IF;
END //

CREATE PROCEDURE GravarSeguradora(IN ver_id INT, IN ver_seguradora VARCHAR(150), OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO seguradoras (seguradora) VALUES (ver_seguradora);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE seguradoras SET seguradora = ver_seguradora WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

CREATE PROCEDURE GravarApolice(IN ver_id INT, IN ver_idSeguradora INT, IN ver_numApolice VARCHAR(60),
                               IN ver_tipoVinculo VARCHAR(20), IN ver_CNPJagenteInt VARCHAR(18),
                               IN ver_vigenciaDE DATE, IN ver_vigenciaATE DATE, IN ver_logUsuario INT,
                               OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO apolices (idSeguradora, numApolice, tipoVinculo, CNPJagenteInt, vigenciaDE, vigenciaATE, logUsuario)
    VALUES (ver_idSeguradora, ver_numApolice, ver_tipoVinculo, ver_CNPJagenteInt,
            NULLIF(ver_vigenciaDE, '1900-01-01'), NULLIF(ver_vigenciaATE, '1900-01-01'), ver_logUsuario);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE apolices SET idSeguradora = ver_idSeguradora, numApolice = ver_numApolice,
                        tipoVinculo = ver_tipoVinculo, CNPJagenteInt = ver_CNPJagenteInt,
                        vigenciaDE = NULLIF(ver_vigenciaDE, '1900-01-01'),
                        vigenciaATE = NULLIF(ver_vigenciaATE, '1900-01-01'), logUsuario = ver_logUsuario
     WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

CREATE PROCEDURE GravarMotivoAtdo(IN ver_id INT, IN ver_motivo VARCHAR(150), IN ver_ativo INT, OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO atendimentomotivo (motivo, ativo) VALUES (ver_motivo, ver_ativo);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE atendimentomotivo SET motivo = ver_motivo, ativo = ver_ativo WHERE ID = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

DELIMITER ;

-- (end of cursos ... motivos)

-- ---------------------------------------------------------------------------------------------
-- Empresas, acordos de cooperação, alunos, atendimentos
-- ---------------------------------------------------------------------------------------------

CREATE TABLE empresas (
  CNPJ_CPF VARCHAR(18) PRIMARY KEY,
  RazaoSocia VARCHAR(150) NOT NULL DEFAULT '',
  PessoaTipo VARCHAR(10) NOT NULL DEFAULT ''
);

CREATE TABLE acordos (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  CNPJ_CPF VARCHAR(18) NOT NULL,
  idCurso INT NOT NULL DEFAULT 0,
  dtAssinatura DATE NULL,
  dtEncerramento DATE NULL,
  formaAssinatura VARCHAR(20) NOT NULL DEFAULT '',
  tipoAssinatura VARCHAR(20) NOT NULL DEFAULT '',
  logUsuario INT NOT NULL DEFAULT 0
);

CREATE TABLE alunos (
  RA VARCHAR(30) PRIMARY KEY,
  Aluno VARCHAR(150) NOT NULL DEFAULT '',
  idCurso INT NOT NULL DEFAULT 0,
  email VARCHAR(150) NOT NULL DEFAULT '',
  fone1 VARCHAR(20) NOT NULL DEFAULT '',
  fone2 VARCHAR(20) NOT NULL DEFAULT ''
);

CREATE TABLE atendimento (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  RA VARCHAR(30) NOT NULL,
  dtatendimento DATE NULL,
  horaatendimento TIME NULL,
  IDmotivo INT NOT NULL DEFAULT 0,
  respimediata TEXT,
  respposterior TEXT,
  respdemais TEXT,
  meioAtd VARCHAR(20) NOT NULL DEFAULT '',
  conclusaoAtend INT NOT NULL DEFAULT 0,
  logUsuario INT NOT NULL DEFAULT 0
);

DELIMITER //

CREATE PROCEDURE GravarAcordo(IN ver_ID INT, IN ver_CNPJ VARCHAR(18), IN ver_idCurso INT, IN ver_dtAssinatura DATE,
                              IN ver_dtEncerramento DATE, IN ver_formaAssinatura VARCHAR(20),
                              IN ver_tipoAssinatura VARCHAR(20), IN ver_logUsuario INT, OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_ID = 0 THEN
    INSERT INTO acordos (CNPJ_CPF, idCurso, dtAssinatura, dtEncerramento, formaAssinatura, tipoAssinatura, logUsuario)
    VALUES (ver_CNPJ, ver_idCurso, NULLIF(ver_dtAssinatura, '1900-01-01'), NULLIF(ver_dtEncerramento, '1900-01-01'),
            ver_formaAssinatura, ver_tipoAssinatura, ver_logUsuario);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE acordos SET CNPJ_CPF = ver_CNPJ, idCurso = ver_idCurso,
                       dtAssinatura = NULLIF(ver_dtAssinatura, '1900-01-01'),
                       dtEncerramento = NULLIF(ver_dtEncerramento, '1900-01-01'),
                       formaAssinatura = ver_formaAssinatura, tipoAssinatura = ver_tipoAssinatura,
                       logUsuario = ver_logUsuario
     WHERE ID = ver_ID;
    SET ver_msg = 'alterado';
  END IF;
END //

-- New or not by the CNPJ (or CPF).
CREATE PROCEDURE GravarEmpresa(IN ver_CNPJ VARCHAR(18), IN ver_RazaoSocia VARCHAR(150), IN ver_PessoaTipo VARCHAR(10),
                               OUT ver_msg VARCHAR(100))
BEGIN
  IF EXISTS (SELECT 1 FROM empresas WHERE CNPJ_CPF = ver_CNPJ) THEN
    UPDATE empresas SET RazaoSocia = ver_RazaoSocia, PessoaTipo = ver_PessoaTipo WHERE CNPJ_CPF = ver_CNPJ;
    SET ver_msg = 'alterado';
  ELSE
    INSERT INTO empresas (CNPJ_CPF, RazaoSocia, PessoaTipo) VALUES (ver_CNPJ, ver_RazaoSocia, ver_PessoaTipo);
    SET ver_msg = 'gravado';
  END IF;
END //

-- The hour comes as a date and time (M_Funcoes.GravarAtdo's horagravacao As Date): a TIME parameter
-- would truncate it with note 1265, on which MySql.Data 6.9.12 fails (NullReferenceException).
CREATE PROCEDURE GravarAtdo(IN ver_ID INT, IN ver_RA VARCHAR(30), IN ver_dtatendimento DATE, IN ver_horaatendimento DATETIME,
                            IN ver_IDmotivo INT, IN ver_respimediata TEXT, IN ver_respposterior TEXT,
                            IN ver_respdemais TEXT, IN ver_meioAtd VARCHAR(20), IN ver_conclusaoAtend INT,
                            IN ver_logUsuario INT, OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_ID = 0 THEN
    INSERT INTO atendimento (RA, dtatendimento, horaatendimento, IDmotivo, respimediata, respposterior, respdemais,
                             meioAtd, conclusaoAtend, logUsuario)
    VALUES (ver_RA, NULLIF(ver_dtatendimento, '1900-01-01'), TIME(ver_horaatendimento), ver_IDmotivo, ver_respimediata,
            ver_respposterior, ver_respdemais, ver_meioAtd, ver_conclusaoAtend, ver_logUsuario);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE atendimento SET RA = ver_RA, dtatendimento = NULLIF(ver_dtatendimento, '1900-01-01'),
                           horaatendimento = TIME(ver_horaatendimento), IDmotivo = ver_IDmotivo,
                           respimediata = ver_respimediata, respposterior = ver_respposterior,
                           respdemais = ver_respdemais, meioAtd = ver_meioAtd,
                           conclusaoAtend = ver_conclusaoAtend, logUsuario = ver_logUsuario
     WHERE ID = ver_ID;
    SET ver_msg = 'alterado';
  END IF;
END //

-- ver_comando 'novo' adds the student, 'temCadastro' updates the one with this RA.
CREATE PROCEDURE GravarAluno(IN ver_comando VARCHAR(20), IN ver_RA VARCHAR(30), IN ver_Aluno VARCHAR(150),
                             IN ver_idCurso INT, IN ver_email VARCHAR(150), IN ver_fone1 VARCHAR(20),
                             IN ver_fone2 VARCHAR(20), OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_comando = 'novo' THEN
    INSERT INTO alunos (RA, Aluno, idCurso, email, fone1, fone2)
    VALUES (ver_RA, ver_Aluno, ver_idCurso, ver_email, ver_fone1, ver_fone2);
    SET ver_msg = 'gravado';
  ELSEIF ver_comando = 'temCadastro' THEN
    UPDATE alunos SET Aluno = ver_Aluno, idCurso = ver_idCurso, email = ver_email, fone1 = ver_fone1,
                      fone2 = ver_fone2
     WHERE RA = ver_RA;
    SET ver_msg = 'alterado';
  END IF;
END //

DELIMITER ;

-- (end of empresas ... atendimentos)

-- ---------------------------------------------------------------------------------------------
-- Termos de compromisso de estágio (tces)
-- ---------------------------------------------------------------------------------------------

CREATE TABLE tces (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  RA VARCHAR(30) NOT NULL,
  semestre INT NOT NULL DEFAULT 0,
  CNPJagenteIntegracao VARCHAR(18) NOT NULL DEFAULT '00000000000000',
  CNPJconcedente VARCHAR(18) NOT NULL DEFAULT '',
  supervisor VARCHAR(150) NOT NULL DEFAULT '',
  conselhoClasse VARCHAR(60) NOT NULL DEFAULT '',
  foneSuper1 VARCHAR(20) NOT NULL DEFAULT '',
  foneSuper2 VARCHAR(20) NOT NULL DEFAULT '',
  EstagioObrigatorio INT NOT NULL DEFAULT 0,
  DtInicio DATE NULL,
  DtTermino DATE NULL,
  HrInicio TIME NULL,
  HrIntervalInicio TIME NULL,
  HrIntervalFim TIME NULL,
  HrFim TIME NULL,
  JornSemanal INT NOT NULL DEFAULT 0,
  ValorBolsa DOUBLE(10,2) NOT NULL DEFAULT 0,
  Idapolice INT NOT NULL DEFAULT 0,
  EntregaTCE INT NOT NULL DEFAULT 0,
  EntregaPA INT NOT NULL DEFAULT 0,
  EntregaTermAdtvo INT NOT NULL DEFAULT 0,
  EntregaRelatorio INT NOT NULL DEFAULT 0,
  EntregaAproveitamento INT NOT NULL DEFAULT 0,
  StatusLocalizacao VARCHAR(20) NOT NULL DEFAULT '',
  StatusArquivo VARCHAR(20) NOT NULL DEFAULT '',
  logUsuario INT NOT NULL DEFAULT 0
);

DELIMITER //

CREATE PROCEDURE GravarTCE(IN ver_ID INT, IN ver_RA VARCHAR(30), IN ver_semestre INT,
                           IN ver_CNPJagenteIntegracao VARCHAR(18), IN ver_CNPJconcedente VARCHAR(18),
                           IN ver_supervisor VARCHAR(150), IN ver_conselhoClasse VARCHAR(60),
                           IN ver_foneSuper1 VARCHAR(20), IN ver_foneSuper2 VARCHAR(20),
                           IN ver_EstagioObrigatorio INT, IN ver_DtInicio DATE, IN ver_DtTermino DATE,
                           IN ver_HrInicio TIME, IN ver_HrIntervalInicio TIME, IN ver_HrIntervalFim TIME,
                           IN ver_HrFim TIME, IN ver_JornSemanal INT, IN ver_ValorBolsa DOUBLE,
                           IN ver_Idapolice INT, IN ver_EntregaTCE INT, IN ver_EntregaPA INT,
                           IN ver_EntregaTermAdtvo INT, IN ver_EntregaRelatorio INT,
                           IN ver_EntregaAproveitamento INT, IN ver_StatusLocalizacao VARCHAR(20),
                           IN ver_StatusArquivo VARCHAR(20), IN ver_logUsuario INT, OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_ID = 0 THEN
    INSERT INTO tces (RA, semestre, CNPJagenteIntegracao, CNPJconcedente, supervisor, conselhoClasse, foneSuper1,
                      foneSuper2, EstagioObrigatorio, DtInicio, DtTermino, HrInicio, HrIntervalInicio, HrIntervalFim,
                      HrFim, JornSemanal, ValorBolsa, Idapolice, EntregaTCE, EntregaPA, EntregaTermAdtvo,
                      EntregaRelatorio, EntregaAproveitamento, StatusLocalizacao, StatusArquivo, logUsuario)
    VALUES (ver_RA, ver_semestre, ver_CNPJagenteIntegracao, ver_CNPJconcedente, ver_supervisor, ver_conselhoClasse,
            ver_foneSuper1, ver_foneSuper2, ver_EstagioObrigatorio, NULLIF(ver_DtInicio, '1900-01-01'),
            NULLIF(ver_DtTermino, '1900-01-01'), ver_HrInicio, ver_HrIntervalInicio, ver_HrIntervalFim, ver_HrFim,
            ver_JornSemanal, ver_ValorBolsa, ver_Idapolice, ver_EntregaTCE, ver_EntregaPA, ver_EntregaTermAdtvo,
            ver_EntregaRelatorio, ver_EntregaAproveitamento, ver_StatusLocalizacao, ver_StatusArquivo,
            ver_logUsuario);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE tces SET RA = ver_RA, semestre = ver_semestre, CNPJagenteIntegracao = ver_CNPJagenteIntegracao,
                    CNPJconcedente = ver_CNPJconcedente, supervisor = ver_supervisor,
                    conselhoClasse = ver_conselhoClasse, foneSuper1 = ver_foneSuper1, foneSuper2 = ver_foneSuper2,
                    EstagioObrigatorio = ver_EstagioObrigatorio, DtInicio = NULLIF(ver_DtInicio, '1900-01-01'),
                    DtTermino = NULLIF(ver_DtTermino, '1900-01-01'), HrInicio = ver_HrInicio,
                    HrIntervalInicio = ver_HrIntervalInicio, HrIntervalFim = ver_HrIntervalFim, HrFim = ver_HrFim,
                    JornSemanal = ver_JornSemanal, ValorBolsa = ver_ValorBolsa, Idapolice = ver_Idapolice,
                    EntregaTCE = ver_EntregaTCE, EntregaPA = ver_EntregaPA, EntregaTermAdtvo = ver_EntregaTermAdtvo,
                    EntregaRelatorio = ver_EntregaRelatorio, EntregaAproveitamento = ver_EntregaAproveitamento,
                    StatusLocalizacao = ver_StatusLocalizacao, StatusArquivo = ver_StatusArquivo,
                    logUsuario = ver_logUsuario
     WHERE ID = ver_ID;
    SET ver_msg = 'alterado';
  END IF;
END //

DELIMITER ;

-- (end of tces)

-- ---------------------------------------------------------------------------------------------
-- Finalização, aproveitamento, dispensa
-- ---------------------------------------------------------------------------------------------

CREATE TABLE tces_finalizacao (
  id INT AUTO_INCREMENT PRIMARY KEY,
  idTce INT NOT NULL,
  ra VARCHAR(30) NOT NULL DEFAULT '',
  periodo INT NOT NULL DEFAULT 0,
  totalHoras INT NOT NULL DEFAULT 0,
  termoRealizacao INT NOT NULL DEFAULT 0,
  relatorioSupervisor INT NOT NULL DEFAULT 0,
  relatorioAluno INT NOT NULL DEFAULT 0
);

CREATE TABLE tces_aproveitamento (
  id INT AUTO_INCREMENT PRIMARY KEY,
  idTce INT NOT NULL,
  semestre VARCHAR(10) NOT NULL DEFAULT ''
);

CREATE TABLE tces_dispensa (
  id INT AUTO_INCREMENT PRIMARY KEY,
  matricula VARCHAR(30) NOT NULL,
  motivo VARCHAR(20) NOT NULL DEFAULT '',
  dtEntrega DATE NULL,
  dtAceite DATE NULL,
  semestre VARCHAR(10) NOT NULL DEFAULT ''
);

DELIMITER //

-- ver_licencaSoftware (My.Settings.licencaUso) is sent by the program and not stored.
CREATE PROCEDURE GravarFinalizacao(IN ver_id INT, IN ver_idTce INT, IN ver_ra VARCHAR(30), IN ver_periodo INT,
                                   IN ver_totalHoras INT, IN ver_termoRealizacao INT,
                                   IN ver_relatorioSupervisor INT, IN ver_relatorioAluno INT,
                                   IN ver_licencaSoftware VARCHAR(100), OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO tces_finalizacao (idTce, ra, periodo, totalHoras, termoRealizacao, relatorioSupervisor, relatorioAluno)
    VALUES (ver_idTce, ver_ra, ver_periodo, ver_totalHoras, ver_termoRealizacao, ver_relatorioSupervisor,
            ver_relatorioAluno);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE tces_finalizacao SET idTce = ver_idTce, ra = ver_ra, periodo = ver_periodo, totalHoras = ver_totalHoras,
                                termoRealizacao = ver_termoRealizacao, relatorioSupervisor = ver_relatorioSupervisor,
                                relatorioAluno = ver_relatorioAluno
     WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

-- Parameters in the order M_Funcoes adds them: id, idTce, then semestre.
CREATE PROCEDURE GravarAproveitamento(IN ver_id INT, IN ver_idTce INT, IN ver_semestre VARCHAR(10),
                                      IN ver_licencaSoftware VARCHAR(100), OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO tces_aproveitamento (idTce, semestre) VALUES (ver_idTce, ver_semestre);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE tces_aproveitamento SET idTce = ver_idTce, semestre = ver_semestre WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

CREATE PROCEDURE GravarDispensa(IN ver_id INT, IN ver_ra VARCHAR(30), IN ver_motivo VARCHAR(20), IN ver_dtEntrega DATE,
                                IN ver_dtAceite DATE, IN ver_semestre VARCHAR(10),
                                IN ver_licencaSoftware VARCHAR(100), OUT ver_msg VARCHAR(100))
BEGIN
  IF ver_id = 0 THEN
    INSERT INTO tces_dispensa (matricula, motivo, dtEntrega, dtAceite, semestre)
    VALUES (ver_ra, ver_motivo, NULLIF(ver_dtEntrega, '1900-01-01'), NULLIF(ver_dtAceite, '1900-01-01'), ver_semestre);
    SET ver_msg = 'gravado';
  ELSE
    UPDATE tces_dispensa SET matricula = ver_ra, motivo = ver_motivo, dtEntrega = NULLIF(ver_dtEntrega, '1900-01-01'),
                             dtAceite = NULLIF(ver_dtAceite, '1900-01-01'), semestre = ver_semestre
     WHERE id = ver_id;
    SET ver_msg = 'alterado';
  END IF;
END //

DELIMITER ;

-- (end of finalização ... dispensa)

-- ---------------------------------------------------------------------------------------------
-- Licenças
-- ---------------------------------------------------------------------------------------------

-- One row per licence key (My.Settings.licencaUso) in empresa; F_Principal reads the options
-- into My.Settings, F_Config, F_Configs and F_AtendimentoMotivo write them back.
CREATE TABLE licencas (
  empresa VARCHAR(100) PRIMARY KEY,
  nomeSistema VARCHAR(100) NOT NULL DEFAULT '',
  telaAtdo INT NOT NULL DEFAULT 0,
  telaAC INT NOT NULL DEFAULT 0,
  telaTCE INT NOT NULL DEFAULT 0,
  User_CadApoliceAgInt INT NOT NULL DEFAULT 0,
  User_CadApoliceConced INT NOT NULL DEFAULT 0,
  Admin_DoisEstagios INT NOT NULL DEFAULT 0,
  User_DoisEstagios INT NOT NULL DEFAULT 0,
  Admin_MaisQ2anos INT NOT NULL DEFAULT 0,
  User_MaisQ2anos INT NOT NULL DEFAULT 0,
  alterarApolices INT NOT NULL DEFAULT 0,
  User_CadMotivoAtdo INT NOT NULL DEFAULT 0,
  MatriculaMaxCaract INT NOT NULL DEFAULT 0,
  MatriculaInico VARCHAR(20) NOT NULL DEFAULT ''
);

-- (end of licenças)
