-- Databases and tables that the program reads or writes but never creates itself.
-- Load with the mysql client into MariaDB/MySQL started with lower_case_table_names=1:
--   mysql -h127.0.0.1 -utellatra -ptellatra < 001_Tellatra/db/tellatra.sql
-- Not here, because the program creates them with CREATE ... IF NOT EXISTS: hst_tellatra
-- (reporte_hst, t_<cuenta>historia), aud_tellatra.historia, bit_tellatra.historia,
-- mantenimiento (log_opr, registros, zonas) and tellatra.recordatorio.
-- Dates and times are kept as text (dd/MM/yyyy, yyyy-MM-dd, HH:mm:ss, as the code writes
-- them); flags hold the text 'True' / 'False'. No rows are inserted.

-- ---------------------------------------------------------------------------
-- tellatra: main database (global connection dbs)
-- ---------------------------------------------------------------------------
CREATE DATABASE IF NOT EXISTS tellatra CHARACTER SET utf8mb4;
USE tellatra;

CREATE TABLE IF NOT EXISTS administracion (
  correo VARCHAR(255) NULL,
  sms VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS apertura (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  apertura VARCHAR(10) NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS autotest (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  hor_ini VARCHAR(25) NULL,
  intervalo VARCHAR(25) NULL,
  sincronico VARCHAR(10) NULL,
  temp1 VARCHAR(255) NULL,
  temp2 VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Spelled camaraIP in the code; lower_case_table_names=1 maps it to this name.
CREATE TABLE IF NOT EXISTS camaraip (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  zona VARCHAR(255) NULL,
  area VARCHAR(255) NULL,
  direccion_ip VARCHAR(255) NULL,
  usuario VARCHAR(255) NULL,
  password VARCHAR(255) NULL,
  chrome VARCHAR(10) NULL,
  vlc_player VARCHAR(10) NULL,
  grabador VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS cierre (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  cierre VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS ciudad (
  nombre VARCHAR(255) NULL,
  telef_pol1 VARCHAR(255) NULL,
  telef_pol2 VARCHAR(255) NULL,
  telef_pol3 VARCHAR(255) NULL,
  telef_bomb1 VARCHAR(255) NULL,
  telef_bomb2 VARCHAR(255) NULL,
  telef_bomb3 VARCHAR(255) NULL,
  telef_hosp1 VARCHAR(255) NULL,
  telef_hosp2 VARCHAR(255) NULL,
  telef_hosp3 VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS clacifi_obl (
  obligatorio VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS clacificar (
  nombre VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS cliente (
  cuenta VARCHAR(255) NULL,
  nombre VARCHAR(255) NULL,
  direccion VARCHAR(255) NULL,
  ciudad VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL,
  grupo VARCHAR(255) NULL,
  num_id VARCHAR(255) NULL,
  ruc VARCHAR(10) NULL,
  cid VARCHAR(10) NULL,
  clave_gen VARCHAR(255) NULL,
  cent_cost VARCHAR(25) NULL,
  ini_monitoreo VARCHAR(25) NULL,
  maps_google TEXT NULL,
  nota TEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- frm_comentarios.vb creates it too, but frm_coment.vb reads it without creating it.
CREATE TABLE IF NOT EXISTS comentarios (
  id INT AUTO_INCREMENT PRIMARY KEY,
  comentario1 VARCHAR(255) NULL,
  estacion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Outgoing mail queue (sent by another process).
CREATE TABLE IF NOT EXISTS correos (
  cuenta VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  tipo VARCHAR(255) NULL,
  prioridad VARCHAR(255) NULL,
  codigo VARCHAR(255) NULL,
  descripcion TEXT NULL,
  mail VARCHAR(255) NULL,
  url VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS correos_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta VARCHAR(255) NULL,
  mail VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS correos_group_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  grupo VARCHAR(255) NULL,
  mail VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS correos_group_tipo (
  grupo VARCHAR(255) NULL,
  id_mail INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS correos_tipo (
  cuenta VARCHAR(255) NULL,
  id_mail INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS deshabilita_est (
  numero VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS deshabilitada (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL,
  opr VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS disp_gps (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_disp VARCHAR(255) NULL,
  name VARCHAR(255) NULL,
  phone VARCHAR(255) NULL,
  nm_ruta VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS emergentes (
  cuenta_mst VARCHAR(255) NULL,
  numero VARCHAR(255) NULL,
  nombre VARCHAR(255) NULL,
  relacion VARCHAR(255) NULL,
  prioridad VARCHAR(10) NULL,
  observacion TEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- One row per running station.
CREATE TABLE IF NOT EXISTS estaciones (
  numero VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS estaciones_cli (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  numero VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS gps_reg (
  cuenta_mst VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS grupos (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(255) NULL,
  descripcion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS grupos1 (
  id_grupo INT NULL,
  cuenta_mst VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS hist_cuentas (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  codigo VARCHAR(255) NULL,
  tipo VARCHAR(255) NULL,
  descripcion TEXT NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Opening/closing schedule per partition; times are HH:mm:ss text, NULL or '' = not set.
CREATE TABLE IF NOT EXISTS horario (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  apertura VARCHAR(10) NULL,
  cierre VARCHAR(10) NULL,
  activo1 VARCHAR(10) NULL,
  activo2 VARCHAR(10) NULL,
  lun_ap1 VARCHAR(25) NULL,
  lun_ci1 VARCHAR(25) NULL,
  lun_ap2 VARCHAR(25) NULL,
  lun_ci2 VARCHAR(25) NULL,
  mar_ap1 VARCHAR(25) NULL,
  mar_ci1 VARCHAR(25) NULL,
  mar_ap2 VARCHAR(25) NULL,
  mar_ci2 VARCHAR(25) NULL,
  mie_ap1 VARCHAR(25) NULL,
  mie_ci1 VARCHAR(25) NULL,
  mie_ap2 VARCHAR(25) NULL,
  mie_ci2 VARCHAR(25) NULL,
  jue_ap1 VARCHAR(25) NULL,
  jue_ci1 VARCHAR(25) NULL,
  jue_ap2 VARCHAR(25) NULL,
  jue_ci2 VARCHAR(25) NULL,
  vie_ap1 VARCHAR(25) NULL,
  vie_ci1 VARCHAR(25) NULL,
  vie_ap2 VARCHAR(25) NULL,
  vie_ci2 VARCHAR(25) NULL,
  sab_ap1 VARCHAR(25) NULL,
  sab_ci1 VARCHAR(25) NULL,
  sab_ap2 VARCHAR(25) NULL,
  sab_ci2 VARCHAR(25) NULL,
  dom_ap1 VARCHAR(25) NULL,
  dom_ci1 VARCHAR(25) NULL,
  dom_ap2 VARCHAR(25) NULL,
  dom_ci2 VARCHAR(25) NULL,
  ret_ing_lun VARCHAR(25) NULL,
  ret_ing_mar VARCHAR(25) NULL,
  ret_ing_mie VARCHAR(25) NULL,
  ret_ing_jue VARCHAR(25) NULL,
  ret_ing_vie VARCHAR(25) NULL,
  ret_ing_sab VARCHAR(25) NULL,
  ret_ing_dom VARCHAR(25) NULL,
  ret_sal_lun VARCHAR(25) NULL,
  ret_sal_mar VARCHAR(25) NULL,
  ret_sal_mie VARCHAR(25) NULL,
  ret_sal_jue VARCHAR(25) NULL,
  ret_sal_vie VARCHAR(25) NULL,
  ret_sal_sab VARCHAR(25) NULL,
  ret_sal_dom VARCHAR(25) NULL,
  ret_ape_lun VARCHAR(25) NULL,
  ret_ape_mar VARCHAR(25) NULL,
  ret_ape_mie VARCHAR(25) NULL,
  ret_ape_jue VARCHAR(25) NULL,
  ret_ape_vie VARCHAR(25) NULL,
  ret_ape_sab VARCHAR(25) NULL,
  ret_ape_dom VARCHAR(25) NULL,
  ret_cie_activo VARCHAR(10) NULL,
  ret_cie_lun VARCHAR(25) NULL,
  ret_cie_mar VARCHAR(25) NULL,
  ret_cie_mie VARCHAR(25) NULL,
  ret_cie_jue VARCHAR(25) NULL,
  ret_cie_vie VARCHAR(25) NULL,
  ret_cie_sab VARCHAR(25) NULL,
  ret_cie_dom VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS notify_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  nivel VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS notify_group_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  grupo VARCHAR(255) NULL,
  nivel VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS notify_group_tipo (
  grupo VARCHAR(255) NULL,
  id_nivel INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS notify_tag_gprs_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  tag VARCHAR(255) NULL,
  nivel VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS notify_tag_gprs_tipo (
  tag VARCHAR(255) NULL,
  id_nivel INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS notify_tipo (
  cuenta_mst VARCHAR(255) NULL,
  id_nivel INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Operators: indice is the login number; A..j are permission flags ('True'/'False'),
-- A spelled as frmpass.vb reads it.
CREATE TABLE IF NOT EXISTS operador (
  indice INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(255) NULL,
  pasword VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL,
  A VARCHAR(10) NULL,
  b VARCHAR(10) NULL,
  c VARCHAR(10) NULL,
  d VARCHAR(10) NULL,
  e VARCHAR(10) NULL,
  f VARCHAR(10) NULL,
  g VARCHAR(10) NULL,
  h VARCHAR(10) NULL,
  j VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS panel (
  cuenta_mst VARCHAR(255) NULL,
  marca VARCHAR(255) NULL,
  modelo VARCHAR(255) NULL,
  version VARCHAR(255) NULL,
  ubicacion VARCHAR(255) NULL,
  direccion_ip VARCHAR(255) NULL,
  numero VARCHAR(255) NULL,
  bkp_numero VARCHAR(255) NULL,
  fecha_inst VARCHAR(25) NULL,
  holdup VARCHAR(255) NULL,
  instalador VARCHAR(255) NULL,
  tecnico VARCHAR(255) NULL,
  observaciones TEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS particiones (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  tabla VARCHAR(255) NULL,
  telefono1 VARCHAR(255) NULL,
  telefono2 VARCHAR(255) NULL,
  telefono3 VARCHAR(255) NULL,
  test VARCHAR(10) NULL,
  intervalo VARCHAR(255) NULL,
  sincronico VARCHAR(10) NULL,
  inactividad VARCHAR(255) NULL,
  fecha_inact VARCHAR(25) NULL,
  llamada VARCHAR(10) NULL,
  ctr_apertura VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS polling (
  cuenta VARCHAR(255) NULL,
  activo VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS pop_up_cam (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  zona VARCHAR(255) NULL,
  area VARCHAR(255) NULL,
  direccion_ip VARCHAR(255) NULL,
  usuario VARCHAR(255) NULL,
  password VARCHAR(255) NULL,
  chrome VARCHAR(10) NULL,
  vlc_player VARCHAR(10) NULL,
  grabador VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Heartbeat / frame queue (name as in the code).
CREATE TABLE IF NOT EXISTS receiber_serial (
  trama VARCHAR(255) NULL,
  tipo VARCHAR(255) NULL,
  canal VARCHAR(255) NULL,
  replica VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Licence row (read only).
CREATE TABLE IF NOT EXISTS registro (
  empresa VARCHAR(255) NULL,
  serie VARCHAR(255) NULL,
  estado VARCHAR(10) NULL,
  tiempo VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS ruta_bastones (
  id_disp VARCHAR(255) NULL,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- id: the route number that rutas_asigned.id_ruta refers to.
CREATE TABLE IF NOT EXISTS rutas (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS rutas_asigned (
  id_ruta VARCHAR(255) NULL,
  nm_ruta VARCHAR(255) NULL,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS seguimiento (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL,
  operador VARCHAR(255) NULL,
  detalle TEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Serial-port settings of the four SMS modems (one row).
CREATE TABLE IF NOT EXISTS sms_conf (
  puerto1 VARCHAR(10) NULL,
  num_bits1 VARCHAR(25) NULL,
  pariedad1 VARCHAR(25) NULL,
  velocidad1 VARCHAR(25) NULL,
  bits1 VARCHAR(25) NULL,
  puerto2 VARCHAR(10) NULL,
  num_bits2 VARCHAR(25) NULL,
  pariedad2 VARCHAR(25) NULL,
  velocidad2 VARCHAR(25) NULL,
  bits2 VARCHAR(25) NULL,
  puerto3 VARCHAR(10) NULL,
  num_bits3 VARCHAR(25) NULL,
  pariedad3 VARCHAR(25) NULL,
  velocidad3 VARCHAR(25) NULL,
  bits3 VARCHAR(25) NULL,
  puerto4 VARCHAR(10) NULL,
  num_bits4 VARCHAR(25) NULL,
  pariedad4 VARCHAR(25) NULL,
  velocidad4 VARCHAR(25) NULL,
  bits4 VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- SMS queues, one per modem port ("sms_msj_" & puerto in Module1.sms_msj, ports 1-4).
CREATE TABLE IF NOT EXISTS sms_msj_1 (
  cuenta VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  tipo VARCHAR(255) NULL,
  prioridad VARCHAR(255) NULL,
  codigo VARCHAR(255) NULL,
  descripcion TEXT NULL,
  url VARCHAR(255) NULL,
  num_sms1 VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS sms_msj_2 LIKE sms_msj_1;
CREATE TABLE IF NOT EXISTS sms_msj_3 LIKE sms_msj_1;
CREATE TABLE IF NOT EXISTS sms_msj_4 LIKE sms_msj_1;

CREATE TABLE IF NOT EXISTS sms_msj_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta VARCHAR(255) NULL,
  num_sms VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL,
  puerto VARCHAR(5) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS sms_msj_group_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  grupo VARCHAR(255) NULL,
  num_sms VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL,
  puerto VARCHAR(5) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS sms_msj_group_tipo (
  grupo VARCHAR(255) NULL,
  id_sms INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS sms_msj_tag_gprs_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  tag VARCHAR(255) NULL,
  num_sms VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL,
  puerto VARCHAR(5) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS sms_msj_tag_gprs_tipo (
  tag VARCHAR(255) NULL,
  id_sms INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS sms_msj_tipo (
  cuenta VARCHAR(255) NULL,
  id_sms INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Event codes of each code table (tabla = name in tablas).
CREATE TABLE IF NOT EXISTS tabla (
  tabla VARCHAR(255) NULL,
  codigo VARCHAR(255) NULL,
  nombre VARCHAR(255) NULL,
  descripcion TEXT NULL,
  tipo VARCHAR(255) NULL,
  prioridad VARCHAR(10) NULL,
  nin_tra VARCHAR(10) NULL,
  autotest VARCHAR(10) NULL,
  entrada VARCHAR(10) NULL,
  salida VARCHAR(10) NULL,
  no_busca_zona VARCHAR(10) NULL,
  procedimiento TEXT NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tablas (
  tabla VARCHAR(255) NULL,
  nombre VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tecnicos (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL,
  telefono VARCHAR(255) NULL,
  correo VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Live event queue; color holds the station number. NULL atencion_tmp means "not attended yet"
-- (Frmmon.4.vb tells NULL from ''), so no defaults.
CREATE TABLE IF NOT EXISTS temporales (
  indice INT AUTO_INCREMENT PRIMARY KEY,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  tipo VARCHAR(255) NULL,
  prioridad VARCHAR(10) NULL,
  codigo VARCHAR(255) NULL,
  descripcion TEXT NULL,
  color VARCHAR(15) NULL,
  procedimiento TEXT NULL,
  receptor VARCHAR(255) NULL,
  linea VARCHAR(255) NULL,
  estado VARCHAR(10) NULL,
  com VARCHAR(255) NULL,
  comentario TEXT NULL,
  atencion_tmp VARCHAR(255) NULL,
  clacificar VARCHAR(255) NULL,
  id_pop_up VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Copy of a temporales row while it is being attended (indice copied, not generated).
CREATE TABLE IF NOT EXISTS temporales_bkp (
  indice INT NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  tipo VARCHAR(255) NULL,
  prioridad VARCHAR(10) NULL,
  codigo VARCHAR(255) NULL,
  descripcion TEXT NULL,
  color VARCHAR(15) NULL,
  receptor VARCHAR(255) NULL,
  linea VARCHAR(255) NULL,
  estado VARCHAR(10) NULL,
  reg_estacion VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS tipos (
  nombre VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS usuarios (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  usr VARCHAR(255) NULL,
  nombre VARCHAR(255) NULL,
  cargo VARCHAR(255) NULL,
  clave VARCHAR(255) NULL,
  nic VARCHAR(255) NULL,
  direccion VARCHAR(255) NULL,
  titulo1 VARCHAR(255) NULL,
  telefono1 VARCHAR(255) NULL,
  titulo2 VARCHAR(255) NULL,
  telefono2 VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS vt_pop_up (
  indice_vt VARCHAR(255) NULL,
  id_pop_up_vt VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS whats_msj_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta VARCHAR(255) NULL,
  num_sms VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL,
  send_telegram VARCHAR(10) NULL,
  send_whatsapp VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS whats_msj_group_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  grupo VARCHAR(255) NULL,
  num_sms VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL,
  send_telegram VARCHAR(10) NULL,
  send_whatsapp VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS whats_msj_group_tipo (
  grupo VARCHAR(255) NULL,
  id_sms INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS whats_msj_tag_gprs_conf (
  id INT AUTO_INCREMENT PRIMARY KEY,
  tag VARCHAR(255) NULL,
  num_sms VARCHAR(255) NULL,
  referencia VARCHAR(255) NULL,
  send_telegram VARCHAR(10) NULL,
  send_whatsapp VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS whats_msj_tag_gprs_tipo (
  tag VARCHAR(255) NULL,
  id_sms INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS whats_msj_tipo (
  cuenta VARCHAR(255) NULL,
  id_sms INT NULL,
  tipo VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Client zones (not mantenimiento.zonas, which the code creates).
CREATE TABLE IF NOT EXISTS zonas (
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  particion VARCHAR(255) NULL,
  zona VARCHAR(255) NULL,
  descripcion TEXT NULL,
  inactiva VARCHAR(10) NULL,
  url_cam VARCHAR(1000) NULL,
  url_user VARCHAR(255) NULL,
  url_pass VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------
-- db_img: Module1.carga_logo creates the database, but never these tables.
-- ---------------------------------------------------------------------------
CREATE DATABASE IF NOT EXISTS db_img CHARACTER SET utf8mb4;
USE db_img;

-- Eight photos per account: file name + image bytes.
CREATE TABLE IF NOT EXISTS imagenes (
  cuenta_mst VARCHAR(255) NULL,
  nombre1 VARCHAR(255) NULL,
  ubicacion1 LONGBLOB NULL,
  nombre2 VARCHAR(255) NULL,
  ubicacion2 LONGBLOB NULL,
  nombre3 VARCHAR(255) NULL,
  ubicacion3 LONGBLOB NULL,
  nombre4 VARCHAR(255) NULL,
  ubicacion4 LONGBLOB NULL,
  nombre5 VARCHAR(255) NULL,
  ubicacion5 LONGBLOB NULL,
  nombre6 VARCHAR(255) NULL,
  ubicacion6 LONGBLOB NULL,
  nombre7 VARCHAR(255) NULL,
  ubicacion7 LONGBLOB NULL,
  nombre8 VARCHAR(255) NULL,
  ubicacion8 LONGBLOB NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS logo_tellatra (
  logo LONGBLOB NULL,
  enable VARCHAR(10) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------
-- images_log: camera snapshots (read only)
-- ---------------------------------------------------------------------------
CREATE DATABASE IF NOT EXISTS images_log CHARACTER SET utf8mb4;
USE images_log;

CREATE TABLE IF NOT EXISTS images_hst (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  num_part VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL,
  file_ubic VARCHAR(1000) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------
-- errors_log: error log (Module1.errors_log writes only when the database exists)
-- ---------------------------------------------------------------------------
CREATE DATABASE IF NOT EXISTS errors_log CHARACTER SET utf8mb4;
USE errors_log;

CREATE TABLE IF NOT EXISTS errors_hst (
  evento TEXT NULL,
  mensaje TEXT NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------
-- reg_equipos: equipment register (global connection dbs_reg_equipos)
-- ---------------------------------------------------------------------------
CREATE DATABASE IF NOT EXISTS reg_equipos CHARACTER SET utf8mb4;
USE reg_equipos;

CREATE TABLE IF NOT EXISTS sistemas (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  equipo VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- id_sistema = sistemas.id
CREATE TABLE IF NOT EXISTS dispositivos (
  id INT AUTO_INCREMENT PRIMARY KEY,
  id_sistema INT NULL,
  estacion VARCHAR(15) NULL,
  nombre VARCHAR(255) NULL,
  marca VARCHAR(255) NULL,
  serie VARCHAR(255) NULL,
  modelo VARCHAR(255) NULL,
  version VARCHAR(255) NULL,
  direccion_ip VARCHAR(255) NULL,
  mask VARCHAR(255) NULL,
  gateway VARCHAR(255) NULL,
  direccion_mac VARCHAR(255) NULL,
  dns VARCHAR(255) NULL,
  fecha_install VARCHAR(25) NULL,
  cod_activo VARCHAR(255) NULL,
  usuario VARCHAR(255) NULL,
  password VARCHAR(255) NULL,
  ubicacion VARCHAR(255) NULL,
  detalles TEXT NULL,
  estado VARCHAR(255) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- ---------------------------------------------------------------------------
-- vigilancia: guard-round database (global connection dbs_vigilancia; the code never names
-- the database, this is the name chosen for it)
-- ---------------------------------------------------------------------------
CREATE DATABASE IF NOT EXISTS vigilancia CHARACTER SET utf8mb4;
USE vigilancia;

CREATE TABLE IF NOT EXISTS control_ingreso (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  puestos VARCHAR(255) NULL,
  turno VARCHAR(255) NULL,
  hora VARCHAR(25) NULL,
  lunes VARCHAR(10) NULL,
  martes VARCHAR(10) NULL,
  miercoles VARCHAR(10) NULL,
  jueves VARCHAR(10) NULL,
  viernes VARCHAR(10) NULL,
  sabado VARCHAR(10) NULL,
  domingo VARCHAR(10) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS control_reportes (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  puesto VARCHAR(255) NULL,
  hora_ini VARCHAR(25) NULL,
  hora_fin VARCHAR(25) NULL,
  intervalo VARCHAR(25) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS empresa (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre_emp VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS ingreso (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  vigilante VARCHAR(255) NULL,
  turno VARCHAR(255) NULL,
  puestos VARCHAR(255) NULL,
  evento TEXT NULL,
  fecha VARCHAR(25) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS no_ingreso (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  turno VARCHAR(255) NULL,
  puesto VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS no_reportes (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  puesto VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS novedades (
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  vigilante VARCHAR(255) NULL,
  comentario TEXT NULL,
  id_disp VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  hora VARCHAR(25) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS puestos (
  cliente VARCHAR(255) NULL,
  puesto VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- fecha holds 'yyyy-MM-dd HH:mm:ss' (compared with BETWEEN as text).
CREATE TABLE IF NOT EXISTS registros (
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  vigilante VARCHAR(255) NULL,
  turno VARCHAR(255) NULL,
  puestos VARCHAR(255) NULL,
  evento TEXT NULL,
  latitud VARCHAR(50) NULL,
  longitud VARCHAR(50) NULL,
  id_disp VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS registros_repo (
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  puesto VARCHAR(255) NULL,
  latitud VARCHAR(50) NULL,
  longitud VARCHAR(50) NULL,
  id_disp VARCHAR(255) NULL,
  fecha VARCHAR(25) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS rutas_asigned_vig (
  id_ruta INT NULL,
  cuenta_mst VARCHAR(255) NULL,
  nom_cuenta VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS siglas (
  id INT AUTO_INCREMENT PRIMARY KEY,
  cuenta_mst VARCHAR(255) NULL,
  cliente VARCHAR(255) NULL,
  sigla VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS turnos (
  cliente VARCHAR(255) NULL,
  turno VARCHAR(255) NULL,
  estacion VARCHAR(15) NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
