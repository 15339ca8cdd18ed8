-- Gym database D3GYM_DBASE at schema version 37 (ModMain.vb MyDBersion): every table and column the
-- program reads or writes, typed as its CREATE/ALTER statements and readers give them, plus the
-- settings rows it reads (fijos, otrmoney, dailydat, correlos) and one administrator (ADMIN / admin).
-- Load once into an empty database: mariadb D3GYM_DBASE < src/Database/D3GYM_DBASE.sql
-- The v30 audit trigger (Module1.vb ImplementTrigers) is left out: the program creates it as root.
SET NAMES utf8mb4;

CREATE TABLE IF NOT EXISTS fijos(hdecov INT NOT NULL PRIMARY KEY, hdbmysqlversion INT DEFAULT 0, holddbname VARCHAR(50) DEFAULT '', hisdone INT DEFAULT 0,
 hregistro VARCHAR(200) DEFAULT '', hempresaf VARCHAR(150) DEFAULT '', hdireccion VARCHAR(200) DEFAULT '', htelefono VARCHAR(120) DEFAULT '', hcountry VARCHAR(50) DEFAULT '',
 hmonsim VARCHAR(30) DEFAULT 'Garantía', hfmone1 VARCHAR(20) DEFAULT '', htipocontribuye INT DEFAULT 0, hndect SMALLINT DEFAULT 2, hndecr INT DEFAULT 0,
 hiva1 DOUBLE DEFAULT 0, hiva2 DOUBLE DEFAULT 0, hiva3 DOUBLE DEFAULT 0, hiva4 DOUBLE DEFAULT 0, hivareten DOUBLE DEFAULT 0, hvmone2 DOUBLE DEFAULT 0, hvmone3 DOUBLE DEFAULT 0, hmasdesc DOUBLE DEFAULT 0,
 hinv1 INT DEFAULT 0, hinv2 INT DEFAULT 0, hinv4 INT DEFAULT 0, hinv5 INT DEFAULT 0, hinv6 INT DEFAULT 0, hinv7 INT DEFAULT 0, hinv8 INT DEFAULT 0, hinv9 INT DEFAULT 0, hinv10 INT DEFAULT 0,
 hinv11 INT DEFAULT 0, hinv13 INT DEFAULT 0, hinv14 INT DEFAULT 0, hinv15 INT DEFAULT 0, hinv17 INT DEFAULT 0, hinv18 INT DEFAULT 0, hinv19 INT DEFAULT 0, hinv20 INT DEFAULT 0,
 hinv21 INT DEFAULT 0, hinv22 INT DEFAULT 0, hinv24 INT DEFAULT 0, hinv25 INT DEFAULT 0, hinv26 INT DEFAULT 0, hinv27 INT DEFAULT 0, hinv28 INT DEFAULT 0, hinv29 INT DEFAULT 0,
 hinv30 INT DEFAULT 0, hinv32 INT DEFAULT 0, hinv34 INT DEFAULT 0, hinv35 INT DEFAULT 0,
 hse1 INT DEFAULT 0, hse2 INT DEFAULT 0, hse4 INT DEFAULT 0, hse5 INT DEFAULT 0, hse6 INT DEFAULT 0, hse7 INT DEFAULT 0, hse9 INT DEFAULT 0,
 hback1 INT DEFAULT 0, hback2 INT DEFAULT 0, hback3 INT DEFAULT 0, hback4 INT DEFAULT 0, hvacio1 INT DEFAULT 0, hvende INT DEFAULT 0, himprire INT DEFAULT 0,
 hinter INT DEFAULT 0, hinter2 INT DEFAULT 0, hinter3 INT DEFAULT 0, hsilotes INT DEFAULT 0, hmil INT DEFAULT 0, hcolormain INT DEFAULT 0,
 hotros VARCHAR(200) DEFAULT '', hmensaje1 VARCHAR(200) DEFAULT '', hmensaje2 VARCHAR(200) DEFAULT '', hamensaje3 VARCHAR(200) DEFAULT '', hmenfiscal1 VARCHAR(200) DEFAULT '', hmenfiscal2 VARCHAR(200) DEFAULT ''
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS otrmoney(vdecov INT NOT NULL PRIMARY KEY,
 vnomb1 VARCHAR(20) DEFAULT '', vnomb2 VARCHAR(20) DEFAULT '', vnomb3 VARCHAR(20) DEFAULT '', vnomb4 VARCHAR(20) DEFAULT '', vnomb5 VARCHAR(20) DEFAULT '',
 otipo1 INT DEFAULT 0, otipo2 INT DEFAULT 0, otipo3 INT DEFAULT 0, otipo4 INT DEFAULT 0, otipo5 INT DEFAULT 0,
 vcambioa1 DOUBLE DEFAULT 0, vcambioa2 DOUBLE DEFAULT 0, vcambioa3 DOUBLE DEFAULT 0, vcambioa4 DOUBLE DEFAULT 0, vcambioa5 DOUBLE DEFAULT 0,
 vcambiob1 DOUBLE DEFAULT 0, vcambiob2 DOUBLE DEFAULT 0, vcambiob3 DOUBLE DEFAULT 0, vcambiob4 DOUBLE DEFAULT 0, vcambiob5 DOUBLE DEFAULT 0
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS dailydat(ddecovi INT NOT NULL PRIMARY KEY, destadodia INT DEFAULT 0, dfecha1 DATE DEFAULT '1999-01-01', dstranscc VARCHAR(100) DEFAULT '', dotros VARCHAR(20) DEFAULT '') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS correlos(corre1 INT DEFAULT 0, corre2 INT DEFAULT 0, corre3 INT DEFAULT 0, corre4 INT DEFAULT 0, corre5 INT DEFAULT 0, corre6 INT DEFAULT 0, corre7 INT DEFAULT 0,
 corre8 INT DEFAULT 0, corre9 INT DEFAULT 0, corre10 INT DEFAULT 0, corre11 INT DEFAULT 0, corre12 INT DEFAULT 0, corre13 INT DEFAULT 0, corre14 INT DEFAULT 0, corre15 INT DEFAULT 0,
 corre16 INT DEFAULT 0, corre17 INT DEFAULT 0, corre18 INT DEFAULT 0, corre19 INT DEFAULT 0, corre20 INT DEFAULT 0, corre21 INT DEFAULT 0, corre22 INT DEFAULT 0, corre23 INT DEFAULT 0,
 corre24 INT DEFAULT 0, corre25 INT DEFAULT 0, corre26 INT DEFAULT 0, corre27 INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS usuarios(user VARCHAR(40) NOT NULL PRIMARY KEY, password VARCHAR(64) DEFAULT '', permisos VARCHAR(200) DEFAULT '', logsg INT DEFAULT 0, logsr INT DEFAULT 0, lhuella MEDIUMBLOB) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS stations(nidcaja TINYINT NOT NULL PRIMARY KEY, nequipo VARCHAR(30) DEFAULT '', nparametro BOOL DEFAULT FALSE) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS sesions(sids INT AUTO_INCREMENT PRIMARY KEY, susuario VARCHAR(30) DEFAULT '', sestacion VARCHAR(30) DEFAULT '', sfondo1 DOUBLE DEFAULT 0, sfondo2 DOUBLE DEFAULT 0, sfondo3 DOUBLE DEFAULT 0,
 sstatus TINYINT DEFAULT 0, sinicio DATETIME DEFAULT '1999-01-01 00:00:00', sfin DATETIME DEFAULT '1999-01-01 00:00:00', skeep TINYINT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS fondocajachican(vdecovi INT PRIMARY KEY, vcash1 DOUBLE DEFAULT 0, vcash2 DOUBLE DEFAULT 0, vcash3 DOUBLE DEFAULT 0, vclose DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS banco(bid INT NOT NULL PRIMARY KEY, btotal DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS sucursal(suc_ip VARCHAR(100) DEFAULT NULL, suc_equipo VARCHAR(100) DEFAULT '', suc_folder VARCHAR(200) DEFAULT '', suc_anun INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS nauditoria(nid INT AUTO_INCREMENT PRIMARY KEY, ntabla VARCHAR(30) DEFAULT '', nfecha DATE DEFAULT '1999-01-01', ntime VARCHAR(10) DEFAULT '', nusuarioguardia VARCHAR(30) DEFAULT '',
 nregistros INT DEFAULT 0, ntabaudithas VARCHAR(150) DEFAULT '', INDEX idx_nfecha(nfecha DESC)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS clientes(cid INT AUTO_INCREMENT PRIMARY KEY, crif VARCHAR(22) DEFAULT '', cnombre VARCHAR(150) DEFAULT '', cdireccion VARCHAR(200) DEFAULT '', csocialred VARCHAR(50) DEFAULT '',
 ctelefono VARCHAR(120) DEFAULT '', ccorreo VARCHAR(100) DEFAULT '', cestado INT DEFAULT 0, caplicaiva INT DEFAULT 0, cdeuda DOUBLE DEFAULT 0, cpagado DOUBLE DEFAULT 0, ccompras DOUBLE DEFAULT 0,
 cultimacompra DOUBLE DEFAULT 0, cfechainicio DATE DEFAULT '1999-01-01', ciafavor DOUBLE DEFAULT 0, ciafavor1 DOUBLE DEFAULT 0, ciafavor2 DOUBLE DEFAULT 0, cigrupo INT DEFAULT 0,
 cfechamaxlim INT DEFAULT 0, cafiliado INT DEFAULT 0, caaparte INT DEFAULT 0, ccontribuy INT DEFAULT 0, cidentifica INT DEFAULT 0, cjuridic INT DEFAULT 0, ckeyafavor VARCHAR(15) DEFAULT '',
 chuella MEDIUMBLOB, ctime1 VARCHAR(5) DEFAULT '04:00', ctime2 VARCHAR(5) DEFAULT '23:59', cfechaulcompra DATE DEFAULT '1999-01-01', cfechabloquea DATE DEFAULT '1999-01-01',
 cfechapago DATE DEFAULT '1999-01-01', cafecha DATE DEFAULT '1999-01-01', cadefecha DATE DEFAULT '1999-01-01', cdateafiliado DATE DEFAULT '1999-01-01', cdatecorte DATE DEFAULT '1999-01-01',
 INDEX ix_crif(crif), INDEX ix_cafiliado(cafiliado)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS clientevisit(cvid INT, cdatein DATETIME, catipe INT, INDEX ix_cvid(cvid)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS gruposcl(gid INT AUTO_INCREMENT PRIMARY KEY, gnombre VARCHAR(100) DEFAULT '', gestado INT DEFAULT 0, gdate DATE DEFAULT '1999-01-01') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS planes(plidplan INT AUTO_INCREMENT PRIMARY KEY, plnombre VARCHAR(100) DEFAULT '', plmoneda INT DEFAULT 0, pldias INT DEFAULT 0, pldiasgracia INT DEFAULT 0, plinscribe DOUBLE DEFAULT 0, plprecio DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS instructores(insid INT AUTO_INCREMENT PRIMARY KEY, insnombre VARCHAR(100) DEFAULT '', insci VARCHAR(22) DEFAULT '', insdir VARCHAR(100) DEFAULT '', instel VARCHAR(70) DEFAULT '',
 insemail VARCHAR(100) DEFAULT '', inshabilities VARCHAR(100) DEFAULT '', insobserva VARCHAR(100) DEFAULT '', insclasesold INT DEFAULT 0, insdeudaaold DOUBLE DEFAULT 0, inssaldoactual DOUBLE DEFAULT 0,
 insfill INT DEFAULT 0, insdatefinalclassold DATE DEFAULT '1999-01-01') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS instclass(icid INT AUTO_INCREMENT PRIMARY KEY, icidinstr INT DEFAULT 0, icdate DATE DEFAULT '1999-01-01', icdetalle VARCHAR(100) DEFAULT '',
 iccosto DOUBLE DEFAULT 0, icdatepago DATE DEFAULT '1999-01-01', INDEX ix_icidinstr(icidinstr)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS vendedores(vidvende INT AUTO_INCREMENT PRIMARY KEY, vnombre VARCHAR(70) DEFAULT '', vporcnt DOUBLE DEFAULT 0, vcomision DOUBLE DEFAULT 0, vfecha1 DATE DEFAULT '1999-01-01',
 vfecha2 DATE DEFAULT '1999-01-01', vtotalventa DOUBLE DEFAULT 0, vtotalanulado DOUBLE DEFAULT 0, vvendidopiezas DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS productos(pcode VARCHAR(15) NOT NULL PRIMARY KEY, preferencia VARCHAR(15) DEFAULT '', pdescribe VARCHAR(200) DEFAULT '', pdepaid INT DEFAULT 0, pdepartamento VARCHAR(70) DEFAULT '',
 plinid INT DEFAULT 0, psublinea VARCHAR(70) DEFAULT '', plinida INT DEFAULT 0, psublineaa VARCHAR(70) DEFAULT '', pmarid INT DEFAULT 0, pmarca VARCHAR(70) DEFAULT '', pproid INT DEFAULT 0,
 pproveedor VARCHAR(140) DEFAULT '', pgarantia VARCHAR(70) DEFAULT '', pextras VARCHAR(70) DEFAULT '', pcosto DOUBLE DEFAULT 0, pcostoreal DOUBLE DEFAULT 0, pgastos DOUBLE DEFAULT 0, pdesc1 DOUBLE DEFAULT 0,
 pventa1 DOUBLE DEFAULT 0, pporc1 DOUBLE DEFAULT 0, pventa2 DOUBLE DEFAULT 0, pporc2 DOUBLE DEFAULT 0, pventa3 DOUBLE DEFAULT 0, pporc3 DOUBLE DEFAULT 0, pventa4 DOUBLE DEFAULT 0, pporc4 DOUBLE DEFAULT 0,
 pventa5 DOUBLE DEFAULT 0, pporc5 DOUBLE DEFAULT 0, pempaque DOUBLE DEFAULT 0, pmaxp2 DOUBLE DEFAULT 0, pmaxp3 DOUBLE DEFAULT 0, pmedida VARCHAR(20) DEFAULT '', pmedempaque VARCHAR(5) DEFAULT '',
 piva INT DEFAULT 0, pserialchk INT DEFAULT 0, pden INT DEFAULT 0, pexiste DOUBLE DEFAULT 0, pdeposito1 DOUBLE DEFAULT 0, pdeposito2 DOUBLE DEFAULT 0, pdeposito3 DOUBLE DEFAULT 0, pdeposito4 DOUBLE DEFAULT 0,
 pdeposito5 DOUBLE DEFAULT 0, pdeposito6 DOUBLE DEFAULT 0, pdeposito7 DOUBLE DEFAULT 0, pdeposito8 DOUBLE DEFAULT 0, pdeposito9 DOUBLE DEFAULT 0, pdeposito10 DOUBLE DEFAULT 0, pubicaplace VARCHAR(10) DEFAULT '',
 pcomprometido DOUBLE DEFAULT 0, papartado DOUBLE DEFAULT 0, pproduce DOUBLE DEFAULT 0, pcostoxuniini DOUBLE DEFAULT 0, pinventarioinicial DOUBLE DEFAULT 0, pcostoinventi DOUBLE DEFAULT 0,
 pentradasx DOUBLE DEFAULT 0, ptotalentradas DOUBLE DEFAULT 0, psalidasx DOUBLE DEFAULT 0, ptotalsalidas DOUBLE DEFAULT 0, pajustadox DOUBLE DEFAULT 0, ptotalajustado DOUBLE DEFAULT 0,
 ptrasladoenviado DOUBLE DEFAULT 0, ptrasladorecibido DOUBLE DEFAULT 0, pproducido DOUBLE DEFAULT 0, ptotalproducido DOUBLE DEFAULT 0, pinproduce DOUBLE DEFAULT 0, ptotinproduce DOUBLE DEFAULT 0,
 pagotado DOUBLE DEFAULT 0, pcostosalen DOUBLE DEFAULT 0, phoy DOUBLE DEFAULT 0, ptotalhoy DOUBLE DEFAULT 0, pehoy DOUBLE DEFAULT 0, petotalhoy DOUBLE DEFAULT 0, pobservacion VARCHAR(50) DEFAULT '',
 psucursal DOUBLE DEFAULT 0, pdescuenta DOUBLE DEFAULT 0, pcomision DOUBLE DEFAULT 0, pchistoric DOUBLE DEFAULT 0, ploteis SMALLINT DEFAULT 0, ptallais SMALLINT DEFAULT 0, pcoloris SMALLINT DEFAULT 0,
 pintercode VARCHAR(50) DEFAULT '', pdatevoid VARCHAR(10) DEFAULT '', pmoneydif SMALLINT DEFAULT 0, pcahonta SMALLINT DEFAULT 0, plock SMALLINT DEFAULT 0, ptasac DOUBLE DEFAULT 0, pwneg INT DEFAULT 0,
 pfechav DATE DEFAULT '1999-01-01', INDEX ix_preferencia(preferencia)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS servicios(scode VARCHAR(15) NOT NULL PRIMARY KEY, sdescribe VARCHAR(200) DEFAULT '', sdepartamento VARCHAR(70) DEFAULT '', spret DOUBLE DEFAULT 0, sgarantia VARCHAR(70) DEFAULT '',
 sextras VARCHAR(70) DEFAULT '', scosto DOUBLE DEFAULT 0, scostoreal DOUBLE DEFAULT 0, sgastos DOUBLE DEFAULT 0, sdesc1 DOUBLE DEFAULT 0, sventa1 DOUBLE DEFAULT 0, sporc1 DOUBLE DEFAULT 0,
 sventa2 DOUBLE DEFAULT 0, sporc2 DOUBLE DEFAULT 0, sventa3 DOUBLE DEFAULT 0, sporc3 DOUBLE DEFAULT 0, sventa4 DOUBLE DEFAULT 0, sporc4 DOUBLE DEFAULT 0, sventa5 DOUBLE DEFAULT 0,
 smedida VARCHAR(20) DEFAULT 'UNI', siva INT DEFAULT 0, sserialchk INT DEFAULT 0, semptychk INT DEFAULT 0, ssalidasx DOUBLE DEFAULT 0, stotalsalidas DOUBLE DEFAULT 0, shoy DOUBLE DEFAULT 0,
 stotalhoy DOUBLE DEFAULT 0, sehoy DOUBLE DEFAULT 0, setotalhoy DOUBLE DEFAULT 0, sdescuenta DOUBLE DEFAULT 0, scomision DOUBLE DEFAULT 0, schistoric DOUBLE DEFAULT 0, smoneydif INT DEFAULT 0,
 stasac DOUBLE DEFAULT 0, sfechav DATE DEFAULT '1999-01-01') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS pseudoprod(pcodeasoc VARCHAR(15) PRIMARY KEY NOT NULL, pcodemain VARCHAR(15) DEFAULT '', pdescribeextra VARCHAR(30) DEFAULT '', pqtyby DOUBLE DEFAULT 0, priceunit INT DEFAULT 0, pmore INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS combosS(cdescribe VARCHAR(200) DEFAULT '', ccode1 VARCHAR(15) DEFAULT '', ccode2 VARCHAR(15) DEFAULT '', pdepaid INT DEFAULT 0, cdepartamento VARCHAR(70) DEFAULT '',
 ccosto DOUBLE DEFAULT 0, cventa1 DOUBLE DEFAULT 0, cporc1 DOUBLE DEFAULT 0, cventa2 DOUBLE DEFAULT 0, cfechaV DATE DEFAULT '1999-01-01', INDEX ix_ccode1(ccode1), INDEX ix_ccode2(ccode2)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS mlinea(ltipolinea INT DEFAULT 0, lcodigo INT DEFAULT 0, llinea VARCHAR(70) DEFAULT '', lcodigosub INT DEFAULT 0, INDEX ix_tipo(ltipolinea, lcodigo)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS tyctallvinc(taid INT AUTO_INCREMENT PRIMARY KEY, tatipo VARCHAR(30) DEFAULT '') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS tyccolorvinc(caid INT AUTO_INCREMENT PRIMARY KEY, catipo VARCHAR(30) DEFAULT '') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS produce_prd(pxcode VARCHAR(15) NOT NULL PRIMARY KEY) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS formula_prd(fpcode VARCHAR(15) DEFAULT '', INDEX ix_fpcode(fpcode)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS lotesprod(lt_code VARCHAR(15), lt_lote VARCHAR(20), lt_fecha DATE, lt_qty DOUBLE, lt_costo DOUBLE, lt_ubica INT) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS tallacolorprod(tc_code VARCHAR(15), tc_talla INT, tc_color INT, tc_qty DOUBLE, tc_costo DOUBLE, tc_precio DOUBLE, tc_ubica INT) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS elpaquete(elcodepack VARCHAR(15) PRIMARY KEY NOT NULL, eldescribe VARCHAR(70) DEFAULT '', elfree INT DEFAULT 0, elprecio DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS elpaqueteprod(elcodepackmain VARCHAR(15) DEFAULT '', elcodeprod VARCHAR(15) DEFAULT '', elcant DOUBLE DEFAULT 0, eldcto DOUBLE DEFAULT 0, elfreex INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS invlogist(lcode VARCHAR(15) PRIMARY KEY NOT NULL, ldpto VARCHAR(100) DEFAULT '', ldescribe VARCHAR(100) DEFAULT '', lexit DOUBLE DEFAULT 0, lexitini DOUBLE DEFAULT 0,
 lexistrepo DOUBLE DEFAULT 0, lexistestadis DOUBLE DEFAULT 0, lmoneda INT DEFAULT 0, lcosto DOUBLE DEFAULT 0, lfechabuy DATE DEFAULT '1999-01-01', lfechaajust DATE DEFAULT '1999-01-01', lfree INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS iestainvent(idate DATE PRIMARY KEY NOT NULL, istarinv DOUBLE DEFAULT 0, istarinv_qty DOUBLE DEFAULT 0, ifinalinv DOUBLE DEFAULT 0, ifinalinv_qty DOUBLE DEFAULT 0,
 iininv DOUBLE DEFAULT 0, iininv_qty DOUBLE DEFAULT 0, ioutvinv DOUBLE DEFAULT 0, ioutvinv_qty DOUBLE DEFAULT 0, ioutajinv DOUBLE DEFAULT 0, ioutajinv_qty DOUBLE DEFAULT 0, iinprodinv DOUBLE DEFAULT 0,
 iinprodinv_qty DOUBLE DEFAULT 0, ioutprodinv DOUBLE DEFAULT 0, ioutprodinv_qty DOUBLE DEFAULT 0, isendsuc DOUBLE DEFAULT 0, isendsuc_qty DOUBLE DEFAULT 0, itasacambio DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS iserial(is_code VARCHAR(15), is_idpedido INT, is_serial VARCHAR(30), is_iddocbuy INT, is_datebuy DATE, is_docsold INT, is_datesold DATE, is_idprovee INT, is_tipodoc INT,
 INDEX inx_is_code(is_code)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS moveproducts(mcode VARCHAR(15) DEFAULT '', mdate DATE DEFAULT '1999-01-01', mdescribe TEXT, mcantidad DOUBLE DEFAULT 0, mcosto DOUBLE DEFAULT 0, mdoc TEXT,
 mprser INT DEFAULT 0, mdocinternal INT DEFAULT 0, mexistefinal DOUBLE DEFAULT 0, mlink INT DEFAULT 0, mmoney INT DEFAULT 0, INDEX inx_mcode(mcode DESC), INDEX inx_mdate(mdate DESC)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS trasladomain(ts_idorder INT, ts_dateorder DATE, ts_tipotras INT, ts_code VARCHAR(15), ts_describe VARCHAR(100), ts_quanty DOUBLE, ts_costofct DOUBLE, ts_costodirecto DOUBLE,
 ts_costoindirecto DOUBLE, ts_costofull DOUBLE, ts_ubicfrom INT, ts_ubiclocal INT, ts_lotes VARCHAR(20), ts_fechalote DATE, ts_talla INT, ts_color INT, ts_tipodoc INT, ts_userfrom VARCHAR(50),
 ts_pcfrom VARCHAR(50), ts_userlocal VARCHAR(50), ts_pclocal VARCHAR(50), ts_dateprocess DATE, ts_pv1 DOUBLE, ts_pr1 DOUBLE, ts_pv2 DOUBLE, ts_pr2 DOUBLE, ts_pv3 DOUBLE, ts_pr3 DOUBLE, ts_pv4 DOUBLE,
 ts_pr4 DOUBLE, ts_pv5 DOUBLE, ts_pr5 DOUBLE, ts_moneda INT, ts_d0 DOUBLE, ts_d1 DOUBLE, ts_d2 DOUBLE, ts_d3 DOUBLE, ts_d4 DOUBLE, ts_d5 DOUBLE, ts_d6 DOUBLE, ts_d7 DOUBLE, ts_d8 DOUBLE, ts_d9 DOUBLE,
 ts_d10 DOUBLE, ts_fail DOUBLE) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS trajustes(trasref INT NOT NULL PRIMARY KEY, tras_fecha DATE DEFAULT '1999-01-01', tras_motivo TEXT, tras_destino TEXT, tras_autoriza TEXT, tras_elabora TEXT, tras_precio TEXT,
 tras_observa TEXT, tras_revisa TEXT, tras_monto DOUBLE DEFAULT 0, tras_cantidad DOUBLE DEFAULT 0, tras_valor1 DOUBLE DEFAULT 0, tras_valor2 DOUBLE DEFAULT 0, tras_texto1 TEXT, tras_equipo TEXT,
 tras_usuario TEXT, tras_texto2 TEXT, tras_status INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS traslado LIKE trajustes;
CREATE TABLE IF NOT EXISTS itemsremove(ir_lcode VARCHAR(15) DEFAULT '', ir_ldescribe VARCHAR(200) DEFAULT '', ir_meseonero VARCHAR(50) DEFAULT NULL, ir_date DATE DEFAULT '1999-01-01',
 ir_time TIME DEFAULT '00:00:00', ir_code_action INT DEFAULT 0, ir_lden INT DEFAULT 0, ir_qty DOUBLE DEFAULT 0, ir_price DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS ventas(fpedid INT DEFAULT 0, fnumero VARCHAR(20) DEFAULT '', fnfact2 VARCHAR(20) DEFAULT '', fnafec VARCHAR(20) DEFAULT '', fdate DATE DEFAULT '1999-01-01', ftipo VARCHAR(10) DEFAULT '',
 fhora TIME, fclienteid INT DEFAULT 0, fclienten VARCHAR(140) DEFAULT '', fclienterif VARCHAR(22) DEFAULT '', fclientedir VARCHAR(200) DEFAULT '', fclientetele VARCHAR(70) DEFAULT '', fmensaje VARCHAR(100) DEFAULT '',
 fcostot DOUBLE DEFAULT 0, ftotal DOUBLE DEFAULT 0, fpdesc DOUBLE DEFAULT 0, fprec DOUBLE DEFAULT 0, fbase1 DOUBLE DEFAULT 0, fbase2 DOUBLE DEFAULT 0, fbase3 DOUBLE DEFAULT 0, fbase4 DOUBLE DEFAULT 0,
 fexento DOUBLE DEFAULT 0, fiva1 DOUBLE DEFAULT 0, fiva2 DOUBLE DEFAULT 0, fiva3 DOUBLE DEFAULT 0, fvaliv1 DOUBLE DEFAULT 0, fvaliv2 DOUBLE DEFAULT 0, fvaliv3 DOUBLE DEFAULT 0,
 fbase1t DOUBLE DEFAULT 0, fbase2t DOUBLE DEFAULT 0, fbase3t DOUBLE DEFAULT 0, fbase4t DOUBLE DEFAULT 0, fexentot DOUBLE DEFAULT 0, ftotalthirds DOUBLE DEFAULT 0, fotrimp DOUBLE DEFAULT 0,
 fdescuento DOUBLE DEFAULT 0, frecargo DOUBLE DEFAULT 0, fameri DOUBLE DEFAULT 0, fche INT DEFAULT 0, fncd DOUBLE DEFAULT 0, fpco DOUBLE DEFAULT 0, fcondicion VARCHAR(20) DEFAULT '',
 fvencimiento VARCHAR(20) DEFAULT '', ftransporte VARCHAR(20) DEFAULT '', fidvende INT DEFAULT 0, fvende VARCHAR(70) DEFAULT '', fcajas VARCHAR(6) DEFAULT '', fuser VARCHAR(50) DEFAULT '',
 fequipo VARCHAR(50) DEFAULT '', fcodetipo VARCHAR(4) DEFAULT '', ffctcontrol VARCHAR(20) DEFAULT '', fempty VARCHAR(12) DEFAULT '', fcobros DOUBLE DEFAULT 0, fretiva DOUBLE DEFAULT 0,
 fretpago1 DOUBLE DEFAULT 0, fretis DOUBLE DEFAULT 0, fespec DOUBLE DEFAULT 0, facumul DOUBLE DEFAULT 0, fmonid INT DEFAULT 0, fretisrl DATE DEFAULT '1999-01-01', fnumret VARCHAR(20) DEFAULT '',
 fmoneda VARCHAR(5) DEFAULT '', fdatea DATE DEFAULT '1999-01-01', fdetallepago VARCHAR(64) DEFAULT '', fexport INT DEFAULT 0, fuuid VARCHAR(100) DEFAULT '', fcheckpos INT DEFAULT 0,
 fdatepago DATE DEFAULT '1999-01-01', fpropina2 DOUBLE DEFAULT 0, idnamethirds INT DEFAULT 0, fempty2 DOUBLE DEFAULT 0, fempty3 DOUBLE DEFAULT 0,
 INDEX inx_fpedid(fpedid DESC), INDEX inx_fdate(fdate DESC)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS docventas(dv_idpedido INT DEFAULT 0, dv_code VARCHAR(15) DEFAULT '', dv_ref VARCHAR(15) DEFAULT '', dv_qty DOUBLE DEFAULT 0, dv_details VARCHAR(200) DEFAULT '',
 dv_priceunit DOUBLE DEFAULT 0, dv_taxid INT DEFAULT 0, dv_medida INT DEFAULT 0, dv_garantia VARCHAR(70) DEFAULT '', dv_extras VARCHAR(70) DEFAULT '', dv_iddeparta INT DEFAULT 0, dv_idsupdep INT DEFAULT 0,
 dv_seriales VARCHAR(1500) DEFAULT '', dv_costo DOUBLE DEFAULT 0, dv_obliga INT DEFAULT 0, dv_cce INT DEFAULT 0, dv_vencelote DATE DEFAULT '1999-01-01', dv_ubica INT DEFAULT 0, dv_dctos DOUBLE DEFAULT 0,
 dv_comision DOUBLE DEFAULT 0, dv_lotes VARCHAR(20) DEFAULT '', dv_fechalote DATE DEFAULT '1999-01-01', dv_talla INT DEFAULT 0, dv_color INT DEFAULT 0, dv_empaque VARCHAR(5) DEFAULT '',
 dv_qtyemp DOUBLE DEFAULT 0, dv_utcode VARCHAR(18) DEFAULT '', dv_taxvalue DOUBLE DEFAULT 0, dv_msellers INT DEFAULT 0, dv_thirds DOUBLE DEFAULT 0, dv_devueltos DOUBLE DEFAULT 0,
 dv_dateseals DATE DEFAULT '1999-01-01', dv_litros DOUBLE DEFAULT 0, dv_grados INT DEFAULT 0, dv_especie VARCHAR(20) DEFAULT '', dv_moneda INT DEFAULT 0, dv_freenow INT DEFAULT 0,
 dv_globaldesc DOUBLE DEFAULT 0, dv_tasac1 DOUBLE DEFAULT 0, dv_tasac2 DOUBLE DEFAULT 0, dv_ndocstyle INT DEFAULT 0, dv_qtypiezas DOUBLE DEFAULT 0, INDEX inx_id(dv_idpedido DESC)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS pedidos(jid INT DEFAULT 0, jfecha DATE DEFAULT '1999-01-01', jcant DOUBLE DEFAULT 0, jcode VARCHAR(15) DEFAULT '', jdescribe VARCHAR(200) DEFAULT '', jprecio DOUBLE DEFAULT 0,
 jsub_total DOUBLE DEFAULT 0, jiva INT DEFAULT 0, jmedida VARCHAR(20) DEFAULT '', jgarantia VARCHAR(70) DEFAULT '', jdepartamento VARCHAR(70) DEFAULT '', jsubdepart VARCHAR(70) DEFAULT '',
 jref VARCHAR(15) DEFAULT '', jextras TEXT, jseriales TEXT, jcosto DOUBLE DEFAULT 0, jdesc1 DOUBLE DEFAULT 0, jcomision DOUBLE DEFAULT 0, jidcliente INT DEFAULT 0, jotra1 VARCHAR(150) DEFAULT '',
 jvende VARCHAR(70) DEFAULT '', jiden INT DEFAULT 0, joblig INT DEFAULT 0, jidtipo INT DEFAULT 0, jlote VARCHAR(20) DEFAULT '', jvacio2 VARCHAR(10) DEFAULT '', jubica INT DEFAULT 0, jtalla INT DEFAULT 0,
 jcolor INT DEFAULT 0, jmedempaque VARCHAR(5) DEFAULT '', jempaque DOUBLE DEFAULT 0, jcodeut VARCHAR(18) DEFAULT '', jmsellers INT DEFAULT 0, jprout INT DEFAULT 0, jlitros DOUBLE DEFAULT 0,
 jgrados INT DEFAULT 0, jespecie VARCHAR(20) DEFAULT '', jiditem VARCHAR(20) DEFAULT 'NA', jqtypiezas DOUBLE DEFAULT 0, INDEX ix_jid(jid)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS listadopedidos(jid INT NOT NULL PRIMARY KEY, jtipo INT DEFAULT 0, jfecha DATE DEFAULT '1999-01-01', jtotal DOUBLE DEFAULT 0, jequipo VARCHAR(70) DEFAULT '', jstatus INT DEFAULT 0,
 jidcliente INT DEFAULT 0, jnCliente VARCHAR(150) DEFAULT '', jrif1 VARCHAR(22) DEFAULT '', jdireccion VARCHAR(200) DEFAULT '', jtelefono VARCHAR(120) DEFAULT '', jmensaje VARCHAR(200) DEFAULT '',
 jvendeid INT DEFAULT 0, jdesc DOUBLE DEFAULT 0, jrec DOUBLE DEFAULT 0, jvacio VARCHAR(22) DEFAULT '', jvacio1 VARCHAR(70) DEFAULT '', jvacio2 VARCHAR(30) DEFAULT '', jvacio3 VARCHAR(30) DEFAULT '',
 jmail VARCHAR(70) DEFAULT '', jplace1 VARCHAR(70) DEFAULT '', jplace2 VARCHAR(70) DEFAULT '', jplace3 VARCHAR(70) DEFAULT '', juscountry INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS ispagos(sidpayme INT AUTO_INCREMENT PRIMARY KEY, sidped INT DEFAULT 0, sidvinccpay TINYINT DEFAULT 0, stipopago TINYINT DEFAULT 0, smoneda TINYINT DEFAULT 0, smontoa DOUBLE DEFAULT 0,
 smontob DOUBLE DEFAULT 0, stcambio DOUBLE DEFAULT 0, sambito BOOL DEFAULT FALSE, sdatepayme DATE DEFAULT '1999-01-01', sdatepay DATE DEFAULT '1999-01-01', sstatuspayme BOOL DEFAULT FALSE,
 sdebehaber BOOL DEFAULT FALSE, scontar TINYINT DEFAULT 0, sref VARCHAR(20) DEFAULT '', stime_reg VARCHAR(8) DEFAULT '', sidbank TINYINT DEFAULT 0, sidbankget TINYINT DEFAULT 0, sdeta VARCHAR(20) DEFAULT '',
 sdetb VARCHAR(20) DEFAULT '', sphone VARCHAR(12) DEFAULT '', sfree TINYINT DEFAULT 0, sinborrable BOOL DEFAULT FALSE, stipodoc TINYINT DEFAULT 0, sidcomplent INT DEFAULT 0, sidrelation INT DEFAULT 0,
 suser VARCHAR(50) DEFAULT '', sidequipo INT DEFAULT 0, INDEX idx_sidped(sidped)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS fmediospagos(mpidcode TINYINT, mpnombre VARCHAR(30) DEFAULT '', mptipo TINYINT DEFAULT 0, mpdigitalfisico BOOL DEFAULT FALSE, mpnacinternac BOOL DEFAULT FALSE, mpmoneda TINYINT DEFAULT 0,
 mpigtf BOOL DEFAULT FALSE, mpbancario BOOL DEFAULT FALSE, mpidbanco INT DEFAULT 0, mpidpasarela INT DEFAULT 0, mpretencionporcent DOUBLE DEFAULT 0, mpsobreretntipo TINYINT DEFAULT 0,
 mpcodefiscal VARCHAR(5) DEFAULT '', mpdecimales TINYINT DEFAULT 0, mpposicion TINYINT DEFAULT 0, mppredefine TINYINT DEFAULT 0, mpvisible BOOL DEFAULT FALSE, mpemiteorecibe TINYINT DEFAULT 0,
 mautopago BOOL DEFAULT FALSE) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS deudacustomerlist(lyo INT AUTO_INCREMENT PRIMARY KEY, lidtipodeuda TINYINT DEFAULT 0, lidcliente INT DEFAULT 0, lpedidodoc INT DEFAULT 0, ltipodoc TINYINT DEFAULT 0,
 ldocnumber VARCHAR(50) DEFAULT '', lfecha DATE DEFAULT '1999-01-01', lfechavence DATE DEFAULT '1999-01-01', lmonedeuda TINYINT DEFAULT 0, ltotaldeuda DOUBLE DEFAULT 0, ltotalpagado DOUBLE DEFAULT 0,
 ltasacambio DOUBLE DEFAULT 0, lstatus TINYINT DEFAULT 0, lidvendedor INT DEFAULT 0, lfechapagoultima DATE DEFAULT '1999-01-01', lidcaja TINYINT DEFAULT 0, loperador VARCHAR(50) DEFAULT '',
 lobservaciones VARCHAR(30) DEFAULT '', lvinculo INT DEFAULT 0, INDEX ix_lidcliente(lidcliente)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS deudasupplierlist(lyo INT AUTO_INCREMENT PRIMARY KEY, lidtipodeuda TINYINT DEFAULT 0, lidcliente INT DEFAULT 0, lpedidodoc INT DEFAULT 0, ltipodoc TINYINT DEFAULT 0,
 ldocnumber VARCHAR(50) DEFAULT '', lfecha DATE DEFAULT '1999-01-01', lfechavence DATE DEFAULT '1999-01-01', lmonedeuda TINYINT DEFAULT 0, ltotaldeuda DOUBLE DEFAULT 0, ltotalpagado DOUBLE DEFAULT 0,
 ltasacambio DOUBLE DEFAULT 0, lstatus TINYINT DEFAULT 0, lidreferencia INT DEFAULT 0, lfechapagoultima DATE DEFAULT '1999-01-01', lidcaja INT DEFAULT 0, loperador VARCHAR(50) DEFAULT '',
 lobservaciones VARCHAR(30) DEFAULT '', lvinculo INT DEFAULT 0, INDEX ix_lidcliente(lidcliente)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS inproducts(iid INT AUTO_INCREMENT PRIMARY KEY, icode VARCHAR(20) DEFAULT '', idate DATE DEFAULT '1999-01-01', idescribe VARCHAR(200) DEFAULT '', iqty DOUBLE DEFAULT 0, idoc_pedido INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
-- Tables of Module1.4.vb MakeTableDataBaseAll, in the shape the upgrade steps up to 37 leave them.
CREATE TABLE IF NOT EXISTS preten(pid INT AUTO_INCREMENT PRIMARY KEY, iivaestadodia TINYINT DEFAULT 0, iivafecha1 DATE DEFAULT '1999-01-01', iivafecha2 DATE DEFAULT '1999-01-01', isrlestadodia TINYINT DEFAULT 0,
 isrlfecha1 DATE DEFAULT '1999-01-01', isrlfecha2 DATE DEFAULT '1999-01-01', imcplestadodia TINYINT DEFAULT 0, imcplfecha1 DATE DEFAULT '1999-01-01', imcplfecha2 DATE DEFAULT '1999-01-01') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS pivva(pid INT AUTO_INCREMENT PRIMARY KEY, pidate DATE DEFAULT '1999-01-01', pinumero VARCHAR(20) DEFAULT '', piidprov INT DEFAULT 0, pirif VARCHAR(22) DEFAULT '', pinombre VARCHAR(140) DEFAULT '',
 pidoc VARCHAR(20) DEFAULT '', pictrl VARCHAR(20) DEFAULT '', pidatedoc DATE DEFAULT '1999-01-01', pitotal DOUBLE DEFAULT 0, pibase DOUBLE DEFAULT 0, piiva DOUBLE DEFAULT 0, piporcent DOUBLE DEFAULT 0,
 piretenido DOUBLE DEFAULT 0, piempty VARCHAR(20) DEFAULT '', pvinculoivaid INT DEFAULT 0, pctrldig VARCHAR(20) DEFAULT '') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS peislr(peid INT AUTO_INCREMENT PRIMARY KEY, pedate DATE DEFAULT '1999-01-01', penumero VARCHAR(20) DEFAULT '', peidprov INT DEFAULT 0, perif VARCHAR(22) DEFAULT '', penombre VARCHAR(140) DEFAULT '',
 pedoc VARCHAR(20) DEFAULT '', pectrl VARCHAR(20) DEFAULT '', pedatedoc DATE DEFAULT '1999-01-01', peconcepto VARCHAR(100) DEFAULT '', petotope DOUBLE DEFAULT 0, peporcent DOUBLE DEFAULT 0,
 peretenido DOUBLE DEFAULT 0, peempty VARCHAR(20) DEFAULT '', pvinculoislrid INT DEFAULT 0, pctrldig VARCHAR(20) DEFAULT '', petotglobal DOUBLE DEFAULT 0, pesustraendo DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS retmcpal(pmid INT AUTO_INCREMENT PRIMARY KEY, pmdate DATE DEFAULT '1999-01-01', pmnumero VARCHAR(20) DEFAULT '', pmidprov INT DEFAULT 0, pmrif VARCHAR(22) DEFAULT '', pmnombre VARCHAR(140) DEFAULT '',
 pmdoc VARCHAR(20) DEFAULT '', pmdatedoc DATE DEFAULT '1999-01-01', pmbase DOUBLE DEFAULT 0, pmporcent DOUBLE DEFAULT 0, pmretenido DOUBLE DEFAULT 0, pedir VARCHAR(100) DEFAULT '',
 pdateentrega DATE DEFAULT '1999-01-01', pvinculomcpalid INT DEFAULT 0, pctrldig VARCHAR(20) DEFAULT '') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS retpermcpal(rpid INT AUTO_INCREMENT PRIMARY KEY, rpcodigo VARCHAR(20) DEFAULT '', rpactividad VARCHAR(150) DEFAULT '', rpporcent DOUBLE DEFAULT 0, rpminimo DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS costosfijos(cfid INT AUTO_INCREMENT PRIMARY KEY, cfdescribe VARCHAR(100) DEFAULT '', cfmonto DOUBLE DEFAULT 0, cfmoneda TINYINT DEFAULT 0, cffrecuencia TINYINT DEFAULT 0,
 cffecha DATE DEFAULT '1999-01-01', cfestado TINYINT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS paysmain(pyid INT AUTO_INCREMENT PRIMARY KEY, pyfecha DATE DEFAULT '1999-01-01', pyidprov INT DEFAULT 0, pytotal DOUBLE DEFAULT 0, pymoneda TINYINT DEFAULT 0, pytasacambio DOUBLE DEFAULT 0,
 pyreferencia VARCHAR(50) DEFAULT '', pyoperador VARCHAR(50) DEFAULT '', pyobserva VARCHAR(150) DEFAULT '') ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS paysinvoice(piid INT AUTO_INCREMENT PRIMARY KEY, pipay INT DEFAULT 0, pidoc INT DEFAULT 0, pinumero VARCHAR(20) DEFAULT '', pimonto DOUBLE DEFAULT 0, pimoneda TINYINT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS proveedores(sproid INT AUTO_INCREMENT PRIMARY KEY, srif VARCHAR(22) DEFAULT '', snombre VARCHAR(140) DEFAULT '', sobserva VARCHAR(200) DEFAULT '', stelefono VARCHAR(120) DEFAULT '',
 sdireccion VARCHAR(200) DEFAULT '', scorreo VARCHAR(100) DEFAULT '', scorreo1 VARCHAR(100) DEFAULT '', svendedor VARCHAR(100) DEFAULT '', spaginaweb VARCHAR(100) DEFAULT '', scuenta1 VARCHAR(22) DEFAULT '',
 scuenta2 VARCHAR(22) DEFAULT '', sbanco1 VARCHAR(70) DEFAULT '', sbanco2 VARCHAR(70) DEFAULT '', otros VARCHAR(70) DEFAULT '', svarios VARCHAR(100) DEFAULT '', ssaldo DOUBLE DEFAULT 0, ssaldoa DOUBLE DEFAULT 0,
 ssaldob DOUBLE DEFAULT 0, ssaldoc DOUBLE DEFAULT 0, scodeint INT DEFAULT 0, smontorettax DOUBLE DEFAULT 0, sdaycredit INT DEFAULT 0, sfrecvisit INT DEFAULT 0, sfrecdesp INT DEFAULT 0,
 slasdateped DATE DEFAULT '1999-01-01', sfreemain INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS ordencyr(otipo INT DEFAULT 0, oidlist INT DEFAULT 0, odate DATE DEFAULT '1999-01-01', oidprov INT DEFAULT 0, orifprov VARCHAR(22) DEFAULT '', onombreprov VARCHAR(70) DEFAULT '',
 omoneda INT DEFAULT 0, ostatus INT DEFAULT 0, oidea INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS lista_compras(buy_codigo INT NOT NULL PRIMARY KEY, buy_numerof VARCHAR(20) DEFAULT '', buy_fecha DATE DEFAULT '1999-01-01', buy_fechaa DATE DEFAULT '1999-01-01',
 buy_fechavence DATE DEFAULT '1999-01-01', buy_idprov INT DEFAULT 0, buy_provnombre VARCHAR(140) DEFAULT '', buy_conforma INT DEFAULT 0, buy_doc INT DEFAULT 0, buy_define INT DEFAULT 0,
 buy_tasacambio DOUBLE DEFAULT 0, buy_pagado DOUBLE DEFAULT 0, buy_otrsaldoajustado DOUBLE DEFAULT 0, buypagoscode INT DEFAULT 0, buyplanilla VARCHAR(20) DEFAULT '', buyexpediente VARCHAR(20) DEFAULT '',
 buyb1 DOUBLE DEFAULT 0, buyb2 DOUBLE DEFAULT 0, buyb3 DOUBLE DEFAULT 0, buyb4 DOUBLE DEFAULT 0, buybex DOUBLE DEFAULT 0, buyiva1 DOUBLE DEFAULT 0, buyiva2 DOUBLE DEFAULT 0, buyiva3 DOUBLE DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS lista_gastos(gref INT NOT NULL PRIMARY KEY, gnumerof VARCHAR(20) DEFAULT '', gfecha DATE DEFAULT '1999-01-01', gfechaa DATE DEFAULT '1999-01-01', gfechavence DATE DEFAULT '1999-01-01',
 gidprov INT DEFAULT 0, gdefine INT DEFAULT 0, gtasacambio DOUBLE DEFAULT 0, gpagado DOUBLE DEFAULT 0, gotrsaldoajustado DOUBLE DEFAULT 0, gigtf DOUBLE DEFAULT 0, bpagoscode INT DEFAULT 0) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
CREATE TABLE IF NOT EXISTS lbcompras(lbref INT DEFAULT 0, lbfecha DATE DEFAULT '1999-01-01', lbfechaa DATE DEFAULT '1999-01-01', lbrif VARCHAR(22) DEFAULT '', lbnombre VARCHAR(150) DEFAULT '',
 lbnfac VARCHAR(20) DEFAULT '', lbnnc VARCHAR(20) DEFAULT '', lbctrl VARCHAR(20) DEFAULT '', lbtipo INT DEFAULT 0, lbanula INT DEFAULT 0, lbnafec VARCHAR(20) DEFAULT '', lbtotal DOUBLE DEFAULT 0,
 lbtotalImport DOUBLE DEFAULT 0, lbexento DOUBLE DEFAULT 0, lbbase1 DOUBLE DEFAULT 0, lbiva1 DOUBLE DEFAULT 0, lbbase2 DOUBLE DEFAULT 0, lbiva2 DOUBLE DEFAULT 0, lbbase3 DOUBLE DEFAULT 0,
 lbiva3 DOUBLE DEFAULT 0, lbbase4 DOUBLE DEFAULT 0, lbiva4 DOUBLE DEFAULT 0, lbvaliv1 DOUBLE DEFAULT 0, lbvaliv2 DOUBLE DEFAULT 0, lbvaliv3 DOUBLE DEFAULT 0, lbvaliv4 DOUBLE DEFAULT 0,
 lbbaseimport DOUBLE DEFAULT 0, lbivaimport DOUBLE DEFAULT 0, lbreten DOUBLE DEFAULT 0, lbimport1 DOUBLE DEFAULT 0, lbimport2 DOUBLE DEFAULT 0, lbimport3 DOUBLE DEFAULT 0, lrete1 VARCHAR(22) DEFAULT '',
 lrete2 VARCHAR(22) DEFAULT '', lgasto INT DEFAULT 0, lplanilla VARCHAR(20) DEFAULT '', lexpediente VARCHAR(20) DEFAULT '', INDEX inx_lbfecha(lbfecha DESC)) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- The code names four tables in another letter case (INSERT INTO VENTAS, FROM FIJOS, Moveproducts,
-- Instructores). On a server with case-sensitive names (lower_case_table_names=0) these views
-- carry them to the tables; elsewhere they are not needed and not made.
SET @lc = @@lower_case_table_names;
SET @s = IF(@lc = 0, 'CREATE OR REPLACE VIEW VENTAS AS SELECT * FROM ventas', 'DO 0'); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st;
SET @s = IF(@lc = 0, 'CREATE OR REPLACE VIEW FIJOS AS SELECT * FROM fijos', 'DO 0'); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st;
SET @s = IF(@lc = 0, 'CREATE OR REPLACE VIEW Moveproducts AS SELECT * FROM moveproducts', 'DO 0'); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st;
SET @s = IF(@lc = 0, 'CREATE OR REPLACE VIEW Instructores AS SELECT * FROM instructores', 'DO 0'); PREPARE st FROM @s; EXECUTE st; DEALLOCATE PREPARE st;

-- Settings rows read with a fixed id, and the administrator (role 25 in logsg is granted everything).
INSERT IGNORE INTO fijos(hdecov, hdbmysqlversion, holddbname, hisdone, hregistro, hempresaf, hdireccion, htelefono, hcountry, hmonsim, hfmone1, htipocontribuye, hndect, hndecr,
 hiva1, hiva2, hiva3, hiva4, hback2, hmensaje1) VALUES(10, 37, '', 0, '', 'Gimnasio Demo', 'Av. Principal, Local 1', '0212-0000000', 'Venezuela', 'Garantía', 'Bs.', 0, 2, 0,
 16, 8, 31, 9, 862, 'Gracias por su compra');
INSERT IGNORE INTO otrmoney(vdecov, vnomb1, vnomb2) VALUES(10, 'USD', 'EUR');
INSERT IGNORE INTO dailydat(ddecovi, destadodia, dfecha1, dstranscc, dotros) VALUES(10, 1, CURDATE() - INTERVAL 1 DAY, '', '');
INSERT INTO correlos(corre1) SELECT 0 FROM DUAL WHERE NOT EXISTS(SELECT 1 FROM correlos);
INSERT IGNORE INTO usuarios(user, password, permisos, logsg, logsr) VALUES('ADMIN', SHA2('admin', 256), REPEAT('1', 100), 25, 0);
