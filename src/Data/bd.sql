-- Schema and sample catalogue of the eFlow database (SQLite).
-- The build runs this file through the sqlite3 command-line tool to create bd.db beside the program.
-- The catalogue tables are read by column position, so the column order below is part of the contract
-- (the comments give the ordinal). Booleans are stored as 1/0. Numeric scalars are REAL/INTEGER;
-- "/"-separated lists of numbers are TEXT with a comma as decimal separator.

-- Catalogue: positional tables (column ORDER is the contract; comments give the ordinal)

CREATE TABLE Impulsion (
  Id INTEGER PRIMARY KEY,                           -- 0
  Tipo_Difusion TEXT NOT NULL,                      -- 1
  Direcciones INTEGER NOT NULL,                     -- 2
  Configuracion INTEGER NOT NULL,                   -- 3
  familia TEXT NOT NULL,                            -- 4
  familiaFR TEXT NOT NULL,                          -- 5
  familiaEN TEXT NOT NULL,                          -- 6
  familiaNE TEXT NOT NULL,                          -- 7
  serie TEXT NOT NULL,                              -- 8
  serieFR TEXT NOT NULL,                            -- 9
  serieEN TEXT NOT NULL,                            -- 10
  serieNE TEXT NOT NULL,                            -- 11
  modelo TEXT NOT NULL,                             -- 12
  modeloFR TEXT NOT NULL,                           -- 13
  modeloEN TEXT NOT NULL,                           -- 14
  modeloNE TEXT NOT NULL,                           -- 15
  Referencia TEXT NOT NULL,                         -- 16
  Forma TEXT,                                       -- 17
  Longitud_Lista TEXT,                              -- 18
  Longitud_Max REAL NOT NULL,                       -- 19
  Longitud_Min REAL NOT NULL,                       -- 20
  Longitud_Paso REAL NOT NULL,                      -- 21
  Longitud_Real_A REAL NOT NULL,                    -- 22
  Longitud_Real_B REAL NOT NULL,                    -- 23
  Longitud_Texto TEXT NOT NULL,                     -- 24
  Longitud_TextoFR TEXT NOT NULL,                   -- 25
  Longitud_TextoEN TEXT NOT NULL,                   -- 26
  Longitud_TextoNE TEXT NOT NULL,                   -- 27
  Longitud_Unidad TEXT,                             -- 28
  Altura_Desactivada BOOLEAN NOT NULL,              -- 29
  Altura_Lista TEXT,                                -- 30
  Altura_Max REAL NOT NULL,                         -- 31
  Altura_Min REAL NOT NULL,                         -- 32
  Altura_Paso REAL NOT NULL,                        -- 33
  Altura_Real_A REAL NOT NULL,                      -- 34
  Altura_Real_B REAL NOT NULL,                      -- 35
  Altura_Texto TEXT,                                -- 36
  Altura_TextoFR TEXT,                              -- 37
  Altura_TextoEN TEXT,                              -- 38
  Altura_TextoNE TEXT,                              -- 39
  Altura_Unidad TEXT,                               -- 40
  Ak_Variables TEXT NOT NULL,                       -- 41
  Ak_Longitud_A REAL NOT NULL,                      -- 42
  Ak_Longitud_B REAL NOT NULL,                      -- 43
  Ak_Altura_A REAL NOT NULL,                        -- 44
  Ak_Altura_B REAL NOT NULL,                        -- 45
  Ak_Lista TEXT,                                    -- 46
  K_dP TEXT NOT NULL,                               -- 47
  K1 TEXT NOT NULL,                                 -- 48
  K2 REAL NOT NULL,                                 -- 49
  K3 REAL NOT NULL,                                 -- 50
  KTurbulento REAL NOT NULL,                        -- 51
  Sonido_K1 TEXT NOT NULL,                          -- 52
  Sonido_K2 TEXT NOT NULL,                          -- 53
  Sonido_K3 TEXT NOT NULL,                          -- 54
  Sonido_Q REAL NOT NULL,                           -- 55
  Config_Primera_Deflexion TEXT,                    -- 56
  Config_Segunda_Deflexion TEXT,                    -- 57
  Factor_Impulsion_Variable BOOLEAN NOT NULL,       -- 58
  Factor_Choque_Venas REAL,                         -- 59
  Factor_Choque_Pared REAL,                         -- 60
  Angulo_Horizontal_Inicial INTEGER,                -- 61
  Tipo_Vena TEXT NOT NULL,                          -- 62
  Flujo_Turbulento BOOLEAN NOT NULL,                -- 63
  Corr_63 INTEGER,                                  -- 64
  Corr_125 INTEGER,                                 -- 65
  Corr_250 INTEGER,                                 -- 66
  Corr_500 INTEGER,                                 -- 67
  Corr_1k INTEGER,                                  -- 68
  Corr_2k INTEGER,                                  -- 69
  Corr_4k INTEGER,                                  -- 70
  Corr_8k INTEGER,                                  -- 71
  Activado BOOLEAN NOT NULL DEFAULT 0,              -- 72
  Orden INTEGER,                                    -- 73
  RutaFoto TEXT NOT NULL,                           -- 74
  Ruta_Plano TEXT,                                  -- 75
  Ruta_Video TEXT,                                  -- 76
  Ruta_Fichas TEXT,                                 -- 77
  Ruta_Fichas_Daldera TEXT,                         -- 78
  Ruta_Revit TEXT,                                  -- 79
  Libre_80 TEXT,                                    -- 80
  Condicion_A REAL,                                 -- 81
  Condicion_B REAL,                                 -- 82
  Ids_Compuerta TEXT NOT NULL,                      -- 83
  Ids_Plenum TEXT NOT NULL,                         -- 84
  Ids_Filtro TEXT NOT NULL,                         -- 85
  Ids_Acc TEXT NOT NULL,                            -- 86
  Impulsion_Retorno BOOLEAN NOT NULL,               -- 87
  Direcciones_Permitidas INTEGER,                   -- 88
  RefDaldera TEXT,                                  -- 89
  ActivadoDaldera BOOLEAN NOT NULL DEFAULT 0,       -- 90
  Ordre_Daldera INTEGER,                            -- 91
  Id_Tarifa INTEGER,                                -- 92
  Altura_Inicial TEXT,                              -- 93
  ActivadoFG BOOLEAN NOT NULL DEFAULT 0,            -- 94
  Ruta_Fichas_FG TEXT                               -- 95
);

CREATE TABLE Retorno (
  Id INTEGER PRIMARY KEY,                           -- 0
  Tipo_Difusion TEXT,                               -- 1
  familia TEXT NOT NULL,                            -- 2
  familiaFR TEXT NOT NULL,                          -- 3
  familiaEN TEXT NOT NULL,                          -- 4
  familiaNE TEXT NOT NULL,                          -- 5
  serie TEXT NOT NULL,                              -- 6
  serieFR TEXT NOT NULL,                            -- 7
  serieEN TEXT NOT NULL,                            -- 8
  serieNE TEXT NOT NULL,                            -- 9
  modelo TEXT NOT NULL,                             -- 10
  modeloFR TEXT NOT NULL,                           -- 11
  modeloEN TEXT NOT NULL,                           -- 12
  modeloNE TEXT NOT NULL,                           -- 13
  Referencia TEXT NOT NULL,                         -- 14
  Forma TEXT,                                       -- 15
  Longitud_Lista TEXT,                              -- 16
  Longitud_Max REAL NOT NULL,                       -- 17
  Longitud_Min REAL NOT NULL,                       -- 18
  Longitud_Paso REAL NOT NULL,                      -- 19
  Longitud_Real_A REAL NOT NULL,                    -- 20
  Longitud_Real_B REAL NOT NULL,                    -- 21
  Longitud_Texto TEXT,                              -- 22
  Longitud_TextoFR TEXT,                            -- 23
  Longitud_TextoEN TEXT,                            -- 24
  Longitud_TextoNE TEXT,                            -- 25
  Longitud_Unidad TEXT,                             -- 26
  Altura_Desactivada BOOLEAN NOT NULL,              -- 27
  Altura_Lista TEXT,                                -- 28
  Altura_Max REAL NOT NULL,                         -- 29
  Altura_Min REAL NOT NULL,                         -- 30
  Altura_Paso REAL NOT NULL,                        -- 31
  Altura_Real_A REAL NOT NULL,                      -- 32
  Altura_Real_B REAL NOT NULL,                      -- 33
  Altura_Texto TEXT,                                -- 34
  Altura_TextoFR TEXT,                              -- 35
  Altura_TextoEN TEXT,                              -- 36
  Altura_TextoNE TEXT,                              -- 37
  Altura_Unidad TEXT,                               -- 38
  Ak_Variables TEXT NOT NULL,                       -- 39
  Ak_Longitud_A REAL NOT NULL,                      -- 40
  Ak_Longitud_B REAL NOT NULL,                      -- 41
  Ak_Altura_A REAL NOT NULL,                        -- 42
  Ak_Altura_B REAL NOT NULL,                        -- 43
  Ak_Lista TEXT,                                    -- 44
  K_dP REAL NOT NULL,                               -- 45
  Sonido_K1 REAL NOT NULL,                          -- 46
  Sonido_K2 REAL NOT NULL,                          -- 47
  Sonido_K3 REAL NOT NULL,                          -- 48
  Sonido_Q REAL NOT NULL,                           -- 49
  Activado BOOLEAN NOT NULL DEFAULT 0,              -- 50
  RutaFoto TEXT NOT NULL,                           -- 51
  Ruta_Plano TEXT,                                  -- 52
  Ruta_Video TEXT,                                  -- 53
  Ruta_Fichas TEXT,                                 -- 54
  Ruta_Fichas_Daldera TEXT,                         -- 55
  Ruta_Revit TEXT,                                  -- 56
  ActivadoDaldera BOOLEAN NOT NULL DEFAULT 0,       -- 57
  Ids_Compuerta TEXT NOT NULL,                      -- 58
  Ids_Plenum TEXT NOT NULL,                         -- 59
  Ids_Filtro TEXT NOT NULL,                         -- 60
  Ids_Acc TEXT NOT NULL,                            -- 61
  RefDaldera TEXT,                                  -- 62
  Id_Tarifa INTEGER,                                -- 63
  Condicion_A REAL,                                 -- 64
  Condicion_B REAL,                                 -- 65
  Orden INTEGER,                                    -- 66
  Ordre_Daldera INTEGER,                            -- 67
  Sonido_Desactivado BOOLEAN,                       -- 68
  ActivadoFG BOOLEAN NOT NULL DEFAULT 0,            -- 69
  Ruta_Fichas_FG TEXT                               -- 70
);

-- Option tables (read by position 0..14 / 0..9 / 0..8; Activado* by name)

CREATE TABLE Compuerta (
  Id_Compuerta INTEGER PRIMARY KEY,                  -- 0
  Id_Tarifa INTEGER,                          -- 1 (NULL = own id)
  Referencia TEXT NOT NULL,                   -- 2
  Referencia_Daldera TEXT NOT NULL,           -- 3
  Descripcion TEXT,                           -- 4 (ES)
  DescripcionFR TEXT,                         -- 5
  DescripcionEN TEXT,                         -- 6
  DescripcionNE TEXT,                         -- 7
  Regulacion BOOLEAN NOT NULL,                -- 8
  KdP_1 REAL, KdP_2 REAL, KdP_3 REAL,         -- 9..11 (neutral = 1)
  LwA_1 REAL, LwA_2 REAL, LwA_3 REAL,         -- 12..14 dB(A) (neutral = 0)
  Activado BOOLEAN NOT NULL DEFAULT 0,        -- name fixed by SQL
  ActivadoDaldera BOOLEAN NOT NULL DEFAULT 0  -- name fixed by SQL
);

CREATE TABLE Plenum (
  Id_Plenum INTEGER PRIMARY KEY,                     -- 0
  Id_Tarifa INTEGER,                          -- 1 (NULL = own id)
  Referencia TEXT NOT NULL,                   -- 2
  Referencia_Daldera TEXT NOT NULL,           -- 3
  Descripcion TEXT,                           -- 4 (ES)
  DescripcionFR TEXT,                         -- 5
  DescripcionEN TEXT,                         -- 6
  DescripcionNE TEXT,                         -- 7
  Regulacion BOOLEAN NOT NULL,                -- 8
  KdP_1 REAL, KdP_2 REAL, KdP_3 REAL,         -- 9..11 (neutral = 1)
  LwA_1 REAL, LwA_2 REAL, LwA_3 REAL,         -- 12..14 dB(A) (neutral = 0)
  Activado BOOLEAN NOT NULL DEFAULT 0,        -- name fixed by SQL
  ActivadoDaldera BOOLEAN NOT NULL DEFAULT 0  -- name fixed by SQL
);

CREATE TABLE Filtro (
  Id_Filtro INTEGER PRIMARY KEY,              -- 0 (1 = no filter)
  Id_Tarifa INTEGER,                          -- 1
  Referencia TEXT NOT NULL,                   -- 2
  Referencia_Daldera TEXT NOT NULL,           -- 3
  Descripcion TEXT,                           -- 4 (ES)
  DescripcionFR TEXT,                         -- 5
  DescripcionEN TEXT,                         -- 6
  DescripcionNE TEXT,                         -- 7
  KdP TEXT NOT NULL,                          -- 8 "/"-list, comma decimals, e.g. '0' or '0,8/1,1'
  LwA REAL NOT NULL,                          -- 9 dB(A)
  Activado BOOLEAN NOT NULL DEFAULT 0,
  ActivadoDaldera BOOLEAN NOT NULL DEFAULT 0
);

CREATE TABLE ACC_Montaje (
  Id_ACC INTEGER PRIMARY KEY,                 -- 0
  Id_Tarifa INTEGER,                          -- 1
  Referencia TEXT NOT NULL,                   -- 2
  Referencia_Daldera TEXT NOT NULL,           -- 3
  Descripcion TEXT,                           -- 4 (ES)
  DescripcionFR TEXT,                         -- 5
  DescripcionEN TEXT,                         -- 6
  DescripcionNE TEXT,                         -- 7
  CompatiblePlenum BOOLEAN NOT NULL,          -- 8
  Activado BOOLEAN NOT NULL DEFAULT 0,
  ActivadoDaldera BOOLEAN NOT NULL DEFAULT 0
);

-- Price list (names fixed by SQL, order irrelevant)
CREATE TABLE Tarifa_OV (
  COD_CLIENTE TEXT, DESC1_CLIENTE TEXT, DESC2_CLIENTE TEXT,     -- Daldera
  COD_COMP_AF TEXT, COD_AF TEXT, REF_AF TEXT,                   -- Airflow / CaltaLio
  PRECIO_UNIT REAL, PRECIO_UNIT_FG REAL,                        -- only with PreciosSIG
  CANT_ACC INTEGER NOT NULL DEFAULT 1,
  L INTEGER, H INTEGER,                                         -- mm; 999 = generic, 0 = any (accessories)
  COD_EFLOW_DIF INTEGER, COD_EFLOW_COMP INTEGER, COD_EFLOW_PLEN INTEGER,
  COD_EFLOW_FILTRO INTEGER, COD_EFLOW_ACCMONTAJE INTEGER
);

-- Report tables (typed DataSet bdDataSet)

CREATE TABLE Proyecto (
  Zona TEXT, NombreLocal TEXT, Modo TEXT, Caudal TEXT, Cantidad TEXT,   -- typed String(50)
  Referencia TEXT,                                                      -- Memo
  dP TEXT, LwA TEXT,                                                    -- String(50)
  Orden INTEGER
);

CREATE TABLE Especificacion (
  Cantidad INTEGER, Referencia TEXT, Especificacion TEXT, RutaFoto TEXT,
  Total REAL                                                            -- never written by the code
);

CREATE TABLE Tabla_Resultados (
  Indice INTEGER PRIMARY KEY AUTOINCREMENT,
  Zona TEXT, Nombre_Local TEXT,
  Imprimir_Impulsion BOOLEAN, Imprimir_Retorno BOOLEAN, Compuerta_Activada BOOLEAN, Compuerta_R_Activada BOOLEAN,
  Q TEXT, Renovaciones TEXT, Delta_T TEXT, Potencia TEXT, Potencia_m2 TEXT, N_Dif TEXT,
  Profundidad TEXT, Ancho TEXT, Altura TEXT, Altura_Dif TEXT, A1 TEXT, A2 TEXT,
  B1 TEXT, B2 TEXT, Ruta_Geometria TEXT, Ruta_Foto TEXT, Ruta_Plano TEXT, Referencia TEXT,
  Especificacion TEXT, Q_Dif TEXT, Ak TEXT, Vk TEXT, Vmax TEXT, Vres TEXT,
  Delta_T_Max TEXT, dP0 TEXT, dP1 TEXT, dP2 TEXT, Lw0 TEXT, Lw1 TEXT,
  Lw2 TEXT, Lp0 TEXT, Lp1 TEXT, Lp2 TEXT, Lw63 TEXT, Lw125 TEXT,
  Lw250 TEXT, Lw500 TEXT, Lw1K TEXT, Lw2K TEXT, Lw4K TEXT, Lw8K TEXT,
  NRMIN TEXT, Fact_Induccion TEXT, Abs_Acustica TEXT, Titulo_Curvas TEXT, Ruta_Vena_Planta TEXT, Ruta_Vena_Seccion TEXT,
  Ruta_Vena_Planta_Extended TEXT, Ruta_Vena_Seccion_Extended TEXT, Valor_Iso1 TEXT, Valor_Iso2 TEXT, Valor_Iso3 TEXT, Ruta_Espectro TEXT,
  ParametroCalculo TEXT, Q_R TEXT, N_Dif_R TEXT, Altura_Dif_R TEXT, Ruta_Foto_R TEXT, Referencia_R TEXT,
  Especificacion_R TEXT, Q_Dif_R TEXT, Ak_R TEXT, Vk_R TEXT, dP0_R TEXT, dP1_R TEXT,
  dP2_R TEXT, Lw0_R TEXT, Lw1_R TEXT, Lw2_R TEXT, Lp0_R TEXT, Lp1_R TEXT,
  Lp2_R TEXT
);

CREATE TABLE Tabla_Resultados_Acusticos (Valor TEXT, "100" TEXT, "50" TEXT, "25" TEXT, Unidad TEXT);
CREATE TABLE Resultados (dP TEXT, Lw TEXT, Lp TEXT);

-- ---------------------------------------------------------------------------------------------
-- Sample catalogue. Option id 1 is the neutral "none" entry of every option table (KdP 1, LwA 0;
-- filter KdP 0). Every row is active for the three brands (Activado, ActivadoDaldera, ActivadoFG).
-- ---------------------------------------------------------------------------------------------

-- Dampers: KdP_1..3 multiply the outlet pressure drop, LwA_1..3 add dB(A), per damper position.
INSERT INTO Compuerta (Id_Compuerta, Id_Tarifa, Referencia, Referencia_Daldera, Descripcion, DescripcionFR, DescripcionEN, DescripcionNE,
                       Regulacion, KdP_1, KdP_2, KdP_3, LwA_1, LwA_2, LwA_3, Activado, ActivadoDaldera) VALUES
  (1, NULL, '-', '-', 'sin compuerta', 'sans registre', 'without damper', 'zonder klep', 0, 1, 1, 1, 0, 0, 0, 1, 1),
  (2, NULL, 'R', 'R', 'compuerta de lamas opuestas', 'registre a ailettes opposees', 'opposed blade damper', 'klep met tegengestelde lamellen', 1, 1, 1.6, 2.8, 0, 3, 8, 1, 1),
  (3, NULL, 'M', 'M', 'compuerta de mariposa', 'registre papillon', 'butterfly damper', 'vlinderklep', 1, 1, 1.4, 2.2, 0, 2, 5, 1, 1);

-- Plenum boxes (same layout as the dampers).
INSERT INTO Plenum (Id_Plenum, Id_Tarifa, Referencia, Referencia_Daldera, Descripcion, DescripcionFR, DescripcionEN, DescripcionNE,
                    Regulacion, KdP_1, KdP_2, KdP_3, LwA_1, LwA_2, LwA_3, Activado, ActivadoDaldera) VALUES
  (1, NULL, '-', '-', 'sin plenum', 'sans plenum', 'without plenum box', 'zonder plenum', 0, 1, 1, 1, 0, 0, 0, 1, 1),
  (2, NULL, 'PL', 'PL', 'plenum con boca lateral', 'plenum a piquage lateral', 'plenum box with side spigot', 'plenum met zijaansluiting', 0, 1.2, 1.2, 1.2, 1, 1, 1, 1, 1),
  (3, NULL, 'PLR', 'PLR', 'plenum con boca lateral y compuerta', 'plenum a piquage lateral et registre', 'plenum box with side spigot and damper', 'plenum met zijaansluiting en klep', 1, 1.2, 1.8, 3.0, 1, 4, 9, 1, 1);

-- Filters: KdP adds KdP x Vk^2 Pa, LwA adds dB(A).
INSERT INTO Filtro (Id_Filtro, Id_Tarifa, Referencia, Referencia_Daldera, Descripcion, DescripcionFR, DescripcionEN, DescripcionNE,
                    KdP, LwA, Activado, ActivadoDaldera) VALUES
  (1, NULL, '-', '-', 'sin filtro', 'sans filtre', 'without filter', 'zonder filter', '0', 0, 1, 1),
  (2, NULL, 'F', 'F', 'filtro G4 lavable', 'filtre G4 lavable', 'washable G4 filter', 'wasbaar G4 filter', '0,8', 1, 1, 1);

-- Mounting accessories.
INSERT INTO ACC_Montaje (Id_ACC, Id_Tarifa, Referencia, Referencia_Daldera, Descripcion, DescripcionFR, DescripcionEN, DescripcionNE,
                         CompatiblePlenum, Activado, ActivadoDaldera) VALUES
  (1, NULL, '-', '-', 'fijacion por tornillos vistos', 'fixation par vis apparentes', 'visible screw fixing', 'zichtbare schroefbevestiging', 1, 1, 1),
  (2, NULL, 'MM', 'MM', 'marco de montaje con clips', 'cadre de montage a clips', 'mounting frame with clips', 'montageraam met clips', 0, 1, 1),
  (3, NULL, 'PF', 'PF', 'puente de fijacion central', 'pont de fixation central', 'central fixing bridge', 'centrale bevestigingsbrug', 1, 1, 1);

-- Supply outlets: 1 wall grille (conical jet), 2 circular ceiling diffuser (radial jet),
-- 3 linear slot diffuser (plane jet). Sizes in mm; Ak in m2; exterior sizes in m.
INSERT INTO Impulsion (Id, Tipo_Difusion, Direcciones, Configuracion,
  familia, familiaFR, familiaEN, familiaNE,
  serie, serieFR, serieEN, serieNE,
  modelo, modeloFR, modeloEN, modeloNE,
  Referencia, Forma,
  Longitud_Lista, Longitud_Max, Longitud_Min, Longitud_Paso, Longitud_Real_A, Longitud_Real_B,
  Longitud_Texto, Longitud_TextoFR, Longitud_TextoEN, Longitud_TextoNE, Longitud_Unidad,
  Altura_Desactivada, Altura_Lista, Altura_Max, Altura_Min, Altura_Paso, Altura_Real_A, Altura_Real_B,
  Altura_Texto, Altura_TextoFR, Altura_TextoEN, Altura_TextoNE, Altura_Unidad,
  Ak_Variables, Ak_Longitud_A, Ak_Longitud_B, Ak_Altura_A, Ak_Altura_B, Ak_Lista,
  K_dP, K1, K2, K3, KTurbulento, Sonido_K1, Sonido_K2, Sonido_K3, Sonido_Q,
  Config_Primera_Deflexion, Config_Segunda_Deflexion, Factor_Impulsion_Variable, Factor_Choque_Venas, Factor_Choque_Pared,
  Angulo_Horizontal_Inicial, Tipo_Vena, Flujo_Turbulento,
  Corr_63, Corr_125, Corr_250, Corr_500, Corr_1k, Corr_2k, Corr_4k, Corr_8k,
  Activado, Orden, RutaFoto, Ruta_Plano, Ruta_Video, Ruta_Fichas, Ruta_Fichas_Daldera, Ruta_Revit,
  Condicion_A, Condicion_B, Ids_Compuerta, Ids_Plenum, Ids_Filtro, Ids_Acc, Impulsion_Retorno,
  RefDaldera, ActivadoDaldera, Ordre_Daldera, Id_Tarifa, Altura_Inicial, ActivadoFG) VALUES
 (1, 'Rejillas (pared)', 1, 1,
  'Rejillas', 'Grilles', 'Grilles', 'Roosters',
  'Rejillas de impulsion', 'Grilles de soufflage', 'Supply grilles', 'Toevoerroosters',
  'Rejilla de doble deflexion', 'Grille a double deflexion', 'Double deflection grille', 'Rooster met dubbele instelling',
  'RDD', 'Rectangular',
  '', 1000, 200, 100, 0.001, 50,
  'Longitud', 'Longueur', 'Length', 'Lengte', 'mm',
  0, '', 400, 100, 50, 0.001, 50,
  'Altura', 'Hauteur', 'Height', 'Hoogte', 'mm',
  'Longitud y altura', 0.001, 0, 0.0007, 0, NULL,
  '2,5', '5', 0, 0, 0, '50', '10', '30', 2,
  'H', 'V', 1, 1, 3.5,
  12, 'Conica', 0,
  4, 2, 0, -2, -4, -8, -13, -20,
  1, 1, 'RDD/RDD_detalle', 'RDD_plano', NULL, 'Ficha_RDD.pdf', NULL, NULL,
  NULL, NULL, '1/2', '1/2', '1/2', '1/2', 0,
  'DAL-RDD', 1, 1, NULL, NULL, 1),
 (2, 'Difusores (techo)', 4, 3,
  'Difusores', 'Diffuseurs', 'Diffusers', 'Diffusoren',
  'Difusores circulares', 'Diffuseurs circulaires', 'Circular diffusers', 'Ronde diffusoren',
  'Difusor circular de conos regulables', 'Diffuseur circulaire a cones reglables', 'Circular diffuser with adjustable cones', 'Ronde diffusor met regelbare kegels',
  'DCR', 'Circular',
  '160/200/250/315/400', 0, 0, 0, 0.001, 250,
  'Diametro', 'Diametre', 'Diameter', 'Diameter', 'mm',
  1, NULL, 0, 0, 0, 0, 0,
  NULL, NULL, NULL, NULL, NULL,
  'Longitud', 0.0007, 0, 0, 0, NULL,
  '3', '1,4', 1.8, 2.5, 0, '50', '10', '30', 2,
  NULL, NULL, 0, 1, 3.5,
  15, 'Radial', 0,
  4, 2, 0, -2, -4, -8, -13, -20,
  1, 2, 'DCR', 'DCR_plano', NULL, 'Ficha_DCR.pdf', NULL, NULL,
  NULL, NULL, '1/3', '1/2/3', '1', '1/3', 0,
  'DAL-DCR', 1, 2, NULL, NULL, 1),
 (3, 'Difusores lineales (techo)', 2, 3,
  'Difusores lineales', 'Diffuseurs lineaires', 'Linear diffusers', 'Lineaire diffusoren',
  'Difusores de ranura', 'Diffuseurs a fentes', 'Slot diffusers', 'Sleufdiffusoren',
  'Difusor lineal de ranuras', 'Diffuseur lineaire a fentes', 'Linear slot diffuser', 'Lineaire sleufdiffusor',
  'DL', 'Rectangular',
  '1000/1500/2000', 0, 0, 0, 0.001, 0,
  'Longitud', 'Longueur', 'Length', 'Lengte', 'mm',
  0, '1/2/3/4', 0, 0, 0, 0.025, 1,
  'Ranuras', 'Fentes', 'Slots', 'Sleuven', NULL,
  'Longitud y altura', 0.001, 0, 0.012, 0, NULL,
  '3', '2,5', 2.0, 3.0, 1.5, '50', '10', '30', 2,
  NULL, NULL, 0, 1, 3.5,
  12, 'Plana', 1,
  4, 2, 0, -2, -4, -8, -13, -20,
  1, 3, 'DL', 'DL_plano', NULL, 'Ficha_DL.pdf', NULL, NULL,
  NULL, NULL, '1/2', '1/2/3', '1', '1/2', 0,
  'DAL-DL', 1, 3, NULL, NULL, 1);

-- Return grilles: 101 wall return grille, 102 egg crate ceiling return grille.
INSERT INTO Retorno (Id, Tipo_Difusion,
  familia, familiaFR, familiaEN, familiaNE,
  serie, serieFR, serieEN, serieNE,
  modelo, modeloFR, modeloEN, modeloNE,
  Referencia, Forma,
  Longitud_Lista, Longitud_Max, Longitud_Min, Longitud_Paso, Longitud_Real_A, Longitud_Real_B,
  Longitud_Texto, Longitud_TextoFR, Longitud_TextoEN, Longitud_TextoNE, Longitud_Unidad,
  Altura_Desactivada, Altura_Lista, Altura_Max, Altura_Min, Altura_Paso, Altura_Real_A, Altura_Real_B,
  Altura_Texto, Altura_TextoFR, Altura_TextoEN, Altura_TextoNE, Altura_Unidad,
  Ak_Variables, Ak_Longitud_A, Ak_Longitud_B, Ak_Altura_A, Ak_Altura_B, Ak_Lista,
  K_dP, Sonido_K1, Sonido_K2, Sonido_K3, Sonido_Q,
  Activado, RutaFoto, Ruta_Plano, Ruta_Video, Ruta_Fichas, Ruta_Fichas_Daldera, Ruta_Revit,
  ActivadoDaldera, Ids_Compuerta, Ids_Plenum, Ids_Filtro, Ids_Acc, RefDaldera, Id_Tarifa,
  Condicion_A, Condicion_B, Orden, Ordre_Daldera, Sonido_Desactivado, ActivadoFG, Ruta_Fichas_FG) VALUES
 (101, 'Rejillas',
  'Rejillas', 'Grilles', 'Grilles', 'Roosters',
  'Rejillas de retorno', 'Grilles de reprise', 'Return grilles', 'Retourroosters',
  'Rejilla de retorno de lamas fijas', 'Grille de reprise a ailettes fixes', 'Fixed blade return grille', 'Retourrooster met vaste lamellen',
  'RRF', 'Rectangular',
  '', 1000, 200, 100, 0.001, 50,
  'Longitud', 'Longueur', 'Length', 'Lengte', 'mm',
  0, '', 400, 100, 50, 0.001, 50,
  'Altura', 'Hauteur', 'Height', 'Hoogte', 'mm',
  'Longitud y altura', 0.001, 0, 0.0007, 0, NULL,
  3.0, 50, 10, 30, 2,
  1, 'RRF', 'RRF_plano', NULL, 'Ficha_RRF.pdf', NULL, NULL,
  1, '1/2', '1/2', '1/2', '1/2', 'DAL-RRF', NULL,
  NULL, NULL, 1, 1, 0, 1, NULL),
 (102, 'Rejillas de techo',
  'Rejillas de techo', 'Grilles de plafond', 'Ceiling grilles', 'Plafondroosters',
  'Rejillas de nido de abeja', 'Grilles a maille carree', 'Egg crate grilles', 'Eierkratroosters',
  'Rejilla de retorno de techo de nido de abeja', 'Grille de reprise de plafond a maille carree', 'Egg crate ceiling return grille', 'Eierkrat retourrooster voor plafond',
  'RNA', 'Cuadrada',
  '300/400/500/600', 0, 0, 0, 0.001, 25,
  'Tamano', 'Taille', 'Size', 'Maat', 'mm',
  1, NULL, 0, 0, 0, 0, 0,
  NULL, NULL, NULL, NULL, NULL,
  'Longitud', 0.0008, 0, 0, 0, NULL,
  2.5, 50, 10, 28, 2,
  1, 'RNA', 'RNA_plano', NULL, 'Ficha_RNA.pdf', NULL, NULL,
  1, '1/2', '1/2/3', '1/2', '1/3', 'DAL-RNA', NULL,
  NULL, NULL, 2, 2, 0, 1, NULL);

-- Price list. L/H are the nominal sizes (999 = any size of that article, 0 = size not used);
-- codes 991/992 (grille/diffuser) and 99 (options) are the last fallbacks.
INSERT INTO Tarifa_OV (COD_CLIENTE, DESC1_CLIENTE, DESC2_CLIENTE, COD_COMP_AF, COD_AF, REF_AF, PRECIO_UNIT, PRECIO_UNIT_FG, CANT_ACC, L, H,
                       COD_EFLOW_DIF, COD_EFLOW_COMP, COD_EFLOW_PLEN, COD_EFLOW_FILTRO, COD_EFLOW_ACCMONTAJE) VALUES
  ('DAL-RDD-400-200', 'Rejilla doble deflexion', '400 x 200', 'AF-1001', 'RDD-400-200', 'RDD 400 x 200', 38.5, 36.0, 1, 400, 200, 1, NULL, NULL, NULL, NULL),
  ('DAL-RDD-600-200', 'Rejilla doble deflexion', '600 x 200', 'AF-1002', 'RDD-600-200', 'RDD 600 x 200', 46.0, 43.0, 1, 600, 200, 1, NULL, NULL, NULL, NULL),
  ('DAL-RDD-600-300', 'Rejilla doble deflexion', '600 x 300', 'AF-1003', 'RDD-600-300', 'RDD 600 x 300', 55.0, 51.5, 1, 600, 300, 1, NULL, NULL, NULL, NULL),
  ('DAL-RDD', 'Rejilla doble deflexion', 'medida especial', 'AF-1009', 'RDD-ESP', 'RDD especial', 60.0, 56.0, 1, 999, 999, 1, NULL, NULL, NULL, NULL),
  ('DAL-DCR-160', 'Difusor circular', 'D 160', 'AF-2001', 'DCR-160', 'DCR 160', 42.0, 39.5, 1, 160, 0, 2, NULL, NULL, NULL, NULL),
  ('DAL-DCR-200', 'Difusor circular', 'D 200', 'AF-2002', 'DCR-200', 'DCR 200', 48.0, 45.0, 1, 200, 0, 2, NULL, NULL, NULL, NULL),
  ('DAL-DCR-250', 'Difusor circular', 'D 250', 'AF-2003', 'DCR-250', 'DCR 250', 56.0, 52.5, 1, 250, 0, 2, NULL, NULL, NULL, NULL),
  ('DAL-DCR-315', 'Difusor circular', 'D 315', 'AF-2004', 'DCR-315', 'DCR 315', 68.0, 64.0, 1, 315, 0, 2, NULL, NULL, NULL, NULL),
  ('DAL-DCR-400', 'Difusor circular', 'D 400', 'AF-2005', 'DCR-400', 'DCR 400', 85.0, 80.0, 1, 400, 0, 2, NULL, NULL, NULL, NULL),
  ('DAL-DCR', 'Difusor circular', 'medida especial', 'AF-2009', 'DCR-ESP', 'DCR especial', 90.0, 85.0, 1, 999, 999, 2, NULL, NULL, NULL, NULL),
  ('DAL-DL-1000-2', 'Difusor lineal', '1000 x 2 ranuras', 'AF-3001', 'DL-1000-2', 'DL 1000 x 2', 95.0, 89.0, 1, 1000, 2, 3, NULL, NULL, NULL, NULL),
  ('DAL-DL-1500-2', 'Difusor lineal', '1500 x 2 ranuras', 'AF-3002', 'DL-1500-2', 'DL 1500 x 2', 130.0, 122.0, 1, 1500, 2, 3, NULL, NULL, NULL, NULL),
  ('DAL-DL-2000-2', 'Difusor lineal', '2000 x 2 ranuras', 'AF-3003', 'DL-2000-2', 'DL 2000 x 2', 165.0, 155.0, 1, 2000, 2, 3, NULL, NULL, NULL, NULL),
  ('DAL-DL', 'Difusor lineal', 'medida especial', 'AF-3009', 'DL-ESP', 'DL especial', 180.0, 170.0, 1, 999, 999, 3, NULL, NULL, NULL, NULL),
  ('DAL-RRF-400-200', 'Rejilla retorno', '400 x 200', 'AF-4001', 'RRF-400-200', 'RRF 400 x 200', 30.0, 28.0, 1, 400, 200, 101, NULL, NULL, NULL, NULL),
  ('DAL-RRF-600-300', 'Rejilla retorno', '600 x 300', 'AF-4002', 'RRF-600-300', 'RRF 600 x 300', 44.0, 41.0, 1, 600, 300, 101, NULL, NULL, NULL, NULL),
  ('DAL-RRF', 'Rejilla retorno', 'medida especial', 'AF-4009', 'RRF-ESP', 'RRF especial', 50.0, 47.0, 1, 999, 999, 101, NULL, NULL, NULL, NULL),
  ('DAL-RNA-300', 'Rejilla nido de abeja', '300 x 300', 'AF-5001', 'RNA-300', 'RNA 300', 35.0, 33.0, 1, 300, 0, 102, NULL, NULL, NULL, NULL),
  ('DAL-RNA-400', 'Rejilla nido de abeja', '400 x 400', 'AF-5002', 'RNA-400', 'RNA 400', 42.0, 39.5, 1, 400, 0, 102, NULL, NULL, NULL, NULL),
  ('DAL-RNA-500', 'Rejilla nido de abeja', '500 x 500', 'AF-5003', 'RNA-500', 'RNA 500', 50.0, 47.0, 1, 500, 0, 102, NULL, NULL, NULL, NULL),
  ('DAL-RNA-600', 'Rejilla nido de abeja', '600 x 600', 'AF-5004', 'RNA-600', 'RNA 600', 58.0, 54.5, 1, 600, 0, 102, NULL, NULL, NULL, NULL),
  ('DAL-RNA', 'Rejilla nido de abeja', 'medida especial', 'AF-5009', 'RNA-ESP', 'RNA especial', 60.0, 56.5, 1, 999, 999, 102, NULL, NULL, NULL, NULL),
  ('DAL-REJ', 'Rejilla', 'generica', 'AF-9991', 'REJ-GEN', 'Rejilla generica', 40.0, 38.0, 1, NULL, NULL, 991, NULL, NULL, NULL, NULL),
  ('DAL-DIF', 'Difusor', 'generico', 'AF-9992', 'DIF-GEN', 'Difusor generico', 60.0, 57.0, 1, NULL, NULL, 992, NULL, NULL, NULL, NULL),
  ('DAL-R-400-200', 'Compuerta lamas opuestas', '400 x 200', 'AF-6001', 'R-400-200', 'R 400 x 200', 18.0, 17.0, 1, 400, 200, NULL, 2, NULL, NULL, NULL),
  ('DAL-R', 'Compuerta lamas opuestas', 'medida especial', 'AF-6009', 'R-ESP', 'R especial', 25.0, 23.5, 1, 999, 999, NULL, 2, NULL, NULL, NULL),
  ('DAL-M-250', 'Compuerta mariposa', 'D 250', 'AF-6101', 'M-250', 'M 250', 15.0, 14.0, 1, 250, 0, NULL, 3, NULL, NULL, NULL),
  ('DAL-M', 'Compuerta mariposa', 'medida especial', 'AF-6109', 'M-ESP', 'M especial', 20.0, 19.0, 1, 999, 999, NULL, 3, NULL, NULL, NULL),
  ('DAL-COMP', 'Compuerta', 'generica', 'AF-6999', 'COMP-GEN', 'Compuerta generica', 12.0, 11.0, 1, NULL, NULL, NULL, 99, NULL, NULL, NULL),
  ('DAL-PL-250', 'Plenum boca lateral', 'D 250', 'AF-7001', 'PL-250', 'PL 250', 40.0, 37.5, 1, 250, 0, NULL, NULL, 2, NULL, NULL),
  ('DAL-PL', 'Plenum boca lateral', 'medida especial', 'AF-7009', 'PL-ESP', 'PL especial', 55.0, 51.5, 1, 999, 999, NULL, NULL, 2, NULL, NULL),
  ('DAL-PLR', 'Plenum boca lateral y compuerta', 'medida especial', 'AF-7109', 'PLR-ESP', 'PLR especial', 70.0, 66.0, 1, 999, 999, NULL, NULL, 3, NULL, NULL),
  ('DAL-PLEN', 'Plenum', 'generico', 'AF-7999', 'PLEN-GEN', 'Plenum generico', 50.0, 47.0, 1, NULL, NULL, NULL, NULL, 99, NULL, NULL),
  ('DAL-F', 'Filtro G4', 'medida especial', 'AF-8009', 'F-ESP', 'F especial', 9.5, 9.0, 1, 999, 999, NULL, NULL, NULL, 2, NULL),
  ('DAL-FILT', 'Filtro', 'generico', 'AF-8999', 'FILT-GEN', 'Filtro generico', 8.0, 7.5, 1, NULL, NULL, NULL, NULL, NULL, 99, NULL),
  ('DAL-TORN', 'Tornillos', 'montaje visto', 'AF-9001', 'TORN', 'Tornillos', 0.2, 0.2, 4, 0, 0, NULL, NULL, NULL, NULL, 1),
  ('DAL-MM', 'Marco de montaje', 'con clips', 'AF-9002', 'MM', 'Marco MM', 12.0, 11.0, 1, 0, 0, NULL, NULL, NULL, NULL, 2),
  ('DAL-PF', 'Puente de fijacion', 'central', 'AF-9003', 'PF', 'Puente PF', 6.0, 5.5, 1, 0, 0, NULL, NULL, NULL, NULL, 3);
