-- Schema of the network's records read by the management screens (MariaDB 10.11 / MySQL).
-- Load it into the database named in My.Settings (Banco). ger_carga_transformador is made by the program.

CREATE TABLE `proprietario` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_proprietario` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Proprietário';

CREATE TABLE `regiao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_regiao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Região';

CREATE TABLE `alimentador` (
  `id` INT NOT NULL PRIMARY KEY,
  `sigla` VARCHAR(20) NOT NULL
) COMMENT = 'Cadastro de Alimentador';

CREATE TABLE `condutor_formacao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_condutor_formacao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Condutor Formação';

CREATE TABLE `segmento_condutor` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_condutor_formacao` INT NOT NULL,
  `ds_condutor_formacao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Segmento Condutor';

CREATE TABLE `tipo_transformador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_transformador` VARCHAR(60) NOT NULL,
  `sg_tipo_transformador` VARCHAR(5) NOT NULL
) COMMENT = 'Cadastro de Tipo de Transformador';

CREATE TABLE `tipo_unidade_transformador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_unidade_transformador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Unidade Transformadora';

CREATE TABLE `tipo_classe` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_classe` VARCHAR(60) NOT NULL,
  `sg_tipo_classe` VARCHAR(5) NOT NULL
) COMMENT = 'Cadastro de Tipo de Classe';

CREATE TABLE `tipo_grupo_tensao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_grupo_tensao` VARCHAR(60) NOT NULL,
  `sg_tipo_grupo_tensao` VARCHAR(5) NOT NULL
) COMMENT = 'Cadastro de Tipo de Grupo de Tensão';

CREATE TABLE `tipo_eq_medidor` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_eq_medidor` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Medidor';

CREATE TABLE `tipo_fases_polos` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_fases_polos` VARCHAR(60) NOT NULL,
  `sg_tipo_fases_polos` VARCHAR(5) NOT NULL
) COMMENT = 'Cadastro de Tipo de Fases/Polos';

CREATE TABLE `tipo_ponto_notavel` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_ponto_notavel` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Ponto Notável';

CREATE TABLE `tipo_eq_seccionador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_eq_seccionador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Seccionador';

CREATE TABLE `tipo_eq_regulador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_eq_regulador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Regulador';

CREATE TABLE `tipo_eq_compensador_reativo` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_eq_compensador_reativo` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Compensador Reativo';

CREATE TABLE `tipo_lampada` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_tipo_lampada` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Lâmpada';

CREATE TABLE `estrutura_tipo` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_estrutura_tipo` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Tipo de Estrutura';

CREATE TABLE `situacao_segmento_media_tensao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_segmento_media_tensao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Segmento de Média Tensão';

CREATE TABLE `situacao_segmento_baixa_tensao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_segmento_baixa_tensao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Segmento de Baixa Tensão';

CREATE TABLE `situacao_eq_transformador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_eq_transformador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Transformador';

CREATE TABLE `situacao_un_consumidor` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_un_consumidor` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Unidade Consumidora';

CREATE TABLE `situacao_eq_medidor` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_eq_medidor` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Medidor';

CREATE TABLE `situacao_ramal_ligacao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_ramal_ligacao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Ramal de Ligação';

CREATE TABLE `situacao_ponto_notavel` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_ponto_notavel` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Ponto Notável';

CREATE TABLE `situacao_eq_seccionador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_eq_seccionador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Seccionador';

CREATE TABLE `situacao_eq_regulador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_eq_regulador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Regulador';

CREATE TABLE `situacao_eq_compensador_reativo` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_eq_compensador_reativo` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Compensador Reativo';

CREATE TABLE `situacao_ponto_iluminacao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_situacao_ponto_iluminacao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Situação de Ponto de Iluminação';

CREATE TABLE `posicao_eq_transformador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_posicao_eq_transformador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Posição de Transformador';

CREATE TABLE `posicao_un_consumidor` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_posicao_un_consumidor` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Posição de Unidade Consumidora';

CREATE TABLE `posicao_eq_seccionador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_posicao_eq_seccionador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Posição de Seccionador';

CREATE TABLE `posicao_eq_regulador` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_posicao_eq_regulador` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Posição de Regulador';

CREATE TABLE `posicao_eq_compensador_reativo` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_posicao_eq_compensador_reativo` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Posição de Compensador Reativo';

CREATE TABLE `posicao_ponto_iluminacao` (
  `id` INT NOT NULL PRIMARY KEY,
  `ds_posicao_ponto_iluminacao` VARCHAR(60) NOT NULL
) COMMENT = 'Cadastro de Posição de Ponto de Iluminação';

CREATE TABLE `un_transformador` (
  `id` INT NOT NULL PRIMARY KEY,
  `instalacao` VARCHAR(10) NOT NULL,
  `id_tipo_transformador` INT NULL,
  `id_tipo_unidade_transformador` INT NULL,
  `vl_potencia_nominal` DECIMAL(11,2) NOT NULL DEFAULT 0
) COMMENT = 'Cadastro de Unidade Transformadora';

CREATE TABLE `segmento_media_tensao` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_segmento_condutor` INT NULL,
  `id_situacao_segmento_media_tensao` INT NULL,
  `vl_comprimento` DECIMAL(12,3) NOT NULL DEFAULT 0
) COMMENT = 'Cadastro de Segmento de Média Tensão';

CREATE TABLE `segmento_baixa_tensao` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_segmento_condutor` INT NULL,
  `id_situacao_segmento_baixa_tensao` INT NULL,
  `vl_comprimento` DECIMAL(12,3) NOT NULL DEFAULT 0
) COMMENT = 'Cadastro de Segmento de Baixa Tensão';

CREATE TABLE `ramal_ligacao` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_segmento_condutor` INT NULL,
  `id_situacao_ramal_ligacao` INT NULL,
  `vl_comprimento` DECIMAL(12,3) NOT NULL DEFAULT 0
) COMMENT = 'Cadastro de Ramal de Ligação';

CREATE TABLE `eq_transformador` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_tipo_transformador` INT NULL,
  `id_situacao_eq_transformador` INT NULL,
  `id_posicao_eq_transformador` INT NULL,
  `id_un_transformador` INT NULL,
  `vl_tipo_potencia_aparente` DECIMAL(11,2) NOT NULL DEFAULT 0,
  `dt_instalacao` DATETIME NULL,
  `dt_retirado` DATETIME NULL
) COMMENT = 'Cadastro de Transformador';

CREATE TABLE `un_consumidor` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_tipo_classe` INT NULL,
  `id_tipo_grupo_tensao` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_situacao_un_consumidor` INT NULL,
  `id_posicao_un_consumidor` INT NULL,
  `sg_tipo_fase_conexao` VARCHAR(4) NULL,
  `dt_conexao` DATETIME NULL,
  `dt_desligamento` DATETIME NULL
) COMMENT = 'Cadastro de Unidade Consumidora';

CREATE TABLE `eq_medidor` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_tipo_eq_medidor` INT NULL,
  `id_tipo_fases_polos` INT NULL,
  `id_situacao_eq_medidor` INT NULL,
  `dt_instalacao` DATETIME NULL,
  `dt_retirado` DATETIME NULL
) COMMENT = 'Cadastro de Medidor';

CREATE TABLE `ponto_notavel` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_tipo_ponto_notavel` INT NULL,
  `id_estrutura_tipo` INT NULL,
  `id_situacao_ponto_notavel` INT NULL
) COMMENT = 'Cadastro de Ponto Notável';

CREATE TABLE `eq_seccionador` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_tipo_eq_seccionador` INT NULL,
  `id_situacao_eq_seccionador` INT NULL,
  `id_posicao_eq_seccionador` INT NULL,
  `id_un_seccionador` INT NULL,
  `dt_instalacao` DATETIME NULL,
  `dt_retirado` DATETIME NULL
) COMMENT = 'Cadastro de Seccionador';

CREATE TABLE `eq_regulador` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_tipo_eq_regulador` INT NULL,
  `id_situacao_eq_regulador` INT NULL,
  `id_posicao_eq_regulador` INT NULL,
  `id_un_regulador` INT NULL,
  `dt_instalacao` DATETIME NULL,
  `dt_retirado` DATETIME NULL
) COMMENT = 'Cadastro de Regulador';

CREATE TABLE `eq_compensador_reativo` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_tipo_eq_compensador_reativo` INT NULL,
  `id_situacao_eq_compensador_reativo` INT NULL,
  `id_posicao_eq_compensador_reativo` INT NULL,
  `id_un_compensador_reativo` INT NULL,
  `dt_instalacao` DATETIME NULL,
  `dt_retirado` DATETIME NULL
) COMMENT = 'Cadastro de Compensador Reativo';

CREATE TABLE `ponto_iluminacao` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_proprietario` INT NULL,
  `id_regiao` INT NULL,
  `id_alimentador` INT NULL,
  `id_tipo_lampada` INT NULL,
  `id_situacao_ponto_iluminacao` INT NULL,
  `id_posicao_ponto_iluminacao` INT NULL,
  `id_un_transformador` INT NULL
) COMMENT = 'Cadastro de Ponto de Iluminação';

CREATE TABLE `un_consumidor_dlo` (
  `id` INT NOT NULL PRIMARY KEY,
  `id_un_transformador` INT NULL
) COMMENT = 'Cadastro de Ligação da Unidade Consumidora';

CREATE TABLE `un_consumidor_dft` (
  `id_un_consumidor` INT NOT NULL,
  `ano_mes_referencia` INT NOT NULL,
  `kwh_total` DECIMAL(11,2) NULL,
  `uso_total` DECIMAL(11,2) NULL,
  PRIMARY KEY (`id_un_consumidor`, `ano_mes_referencia`)
) COMMENT = 'Cadastro de Faturamento da Unidade Consumidora';

CREATE VIEW `vw_segmento_media_tensao` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `sc`.`id_condutor_formacao`, `t`.`vl_comprimento` `vl_total_comprimento`
  FROM `segmento_media_tensao` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `segmento_condutor` `sc` ON `sc`.`id` = `t`.`id_segmento_condutor`;

CREATE VIEW `vw_segmento_baixa_tensao` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `sc`.`id_condutor_formacao`, `t`.`vl_comprimento` `vl_total_comprimento`
  FROM `segmento_baixa_tensao` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `segmento_condutor` `sc` ON `sc`.`id` = `t`.`id_segmento_condutor`;

CREATE VIEW `vw_ramal_ligacao` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `sc`.`id_condutor_formacao`, `t`.`vl_comprimento` `vl_total_comprimento`
  FROM `ramal_ligacao` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `segmento_condutor` `sc` ON `sc`.`id` = `t`.`id_segmento_condutor`;

CREATE VIEW `vw_eq_transformador` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `tpt`.`ds_tipo_transformador`
  FROM `eq_transformador` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_transformador` `tpt` ON `tpt`.`id` = `t`.`id_tipo_transformador`;

CREATE VIEW `vw_un_consumidor` AS
  SELECT `t`.*, `reg`.`ds_regiao`, `tcl`.`sg_tipo_classe`, `tgt`.`sg_tipo_grupo_tensao`, `dlo`.`id_un_transformador`
  FROM `un_consumidor` `t`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_classe` `tcl` ON `tcl`.`id` = `t`.`id_tipo_classe`
  LEFT JOIN `tipo_grupo_tensao` `tgt` ON `tgt`.`id` = `t`.`id_tipo_grupo_tensao`
  LEFT JOIN `un_consumidor_dlo` `dlo` ON `dlo`.`id` = `t`.`id`;

CREATE VIEW `vw_eq_medidor` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `tem`.`ds_tipo_eq_medidor`, `tfp`.`sg_tipo_fases_polos`
  FROM `eq_medidor` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_eq_medidor` `tem` ON `tem`.`id` = `t`.`id_tipo_eq_medidor`
  LEFT JOIN `tipo_fases_polos` `tfp` ON `tfp`.`id` = `t`.`id_tipo_fases_polos`;

CREATE VIEW `vw_ponto_notavel` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `tpn`.`ds_tipo_ponto_notavel`
  FROM `ponto_notavel` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_ponto_notavel` `tpn` ON `tpn`.`id` = `t`.`id_tipo_ponto_notavel`;

CREATE VIEW `vw_eq_seccionador` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `tip`.`ds_tipo_eq_seccionador`
  FROM `eq_seccionador` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_eq_seccionador` `tip` ON `tip`.`id` = `t`.`id_tipo_eq_seccionador`;

CREATE VIEW `vw_eq_regulador` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `tip`.`ds_tipo_eq_regulador`
  FROM `eq_regulador` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_eq_regulador` `tip` ON `tip`.`id` = `t`.`id_tipo_eq_regulador`;

CREATE VIEW `vw_eq_compensador_reativo` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `tip`.`ds_tipo_eq_compensador_reativo`
  FROM `eq_compensador_reativo` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_eq_compensador_reativo` `tip` ON `tip`.`id` = `t`.`id_tipo_eq_compensador_reativo`;

CREATE VIEW `vw_ponto_iluminacao` AS
  SELECT `t`.*, `pro`.`ds_proprietario`, `reg`.`ds_regiao`, `tla`.`ds_tipo_lampada`
  FROM `ponto_iluminacao` `t`
  LEFT JOIN `proprietario` `pro` ON `pro`.`id` = `t`.`id_proprietario`
  LEFT JOIN `regiao` `reg` ON `reg`.`id` = `t`.`id_regiao`
  LEFT JOIN `tipo_lampada` `tla` ON `tla`.`id` = `t`.`id_tipo_lampada`;

CREATE VIEW `vw_un_transformador` AS
  SELECT `t`.`id`, `t`.`instalacao`, `t`.`id_tipo_transformador`, `t`.`vl_potencia_nominal`,
         `tpt`.`ds_tipo_transformador`, `tpt`.`sg_tipo_transformador`, `tut`.`ds_tipo_unidade_transformador`
  FROM `un_transformador` `t`
  LEFT JOIN `tipo_transformador` `tpt` ON `tpt`.`id` = `t`.`id_tipo_transformador`
  LEFT JOIN `tipo_unidade_transformador` `tut` ON `tut`.`id` = `t`.`id_tipo_unidade_transformador`;
