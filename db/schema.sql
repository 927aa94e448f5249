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
  SET ver_msg = NULL;
  SELECT permissao INTO ver_msg FROM usuarios
   WHERE usuario = ver_usuario AND senha = ver_senha AND ativo = 1 LIMIT 1;
  IF ver_msg IS NULL THEN SET ver_msg = 'dados incorretos'; END IF;
END //

CREATE PROCEDURE VerUsuarioExiste(IN ver_usuario VARCHAR(100), OUT ver_msg VARCHAR(100),
                                  OUT ver_msg2 VARCHAR(100))
BEGIN
  SET ver_msg2 = NULL;
  SELECT permissao INTO ver_msg2 FROM usuarios WHERE usuario = ver_usuario LIMIT 1;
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

-- (end of cursos ... motivos)

-- ---------------------------------------------------------------------------------------------
-- Empresas, acordos de cooperação, alunos, atendimentos
-- ---------------------------------------------------------------------------------------------

-- (end of empresas ... atendimentos)

-- ---------------------------------------------------------------------------------------------
-- Termos de compromisso de estágio (tces)
-- ---------------------------------------------------------------------------------------------

-- (end of tces)

-- ---------------------------------------------------------------------------------------------
-- Finalização, aproveitamento, dispensa
-- ---------------------------------------------------------------------------------------------

-- (end of finalização ... dispensa)

-- ---------------------------------------------------------------------------------------------
-- Licenças
-- ---------------------------------------------------------------------------------------------

-- (end of licenças)
