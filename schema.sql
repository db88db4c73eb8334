CREATE TABLE equ_equipo (id serial PRIMARY KEY, nombre text);
CREATE TABLE equ_campana (id serial PRIMARY KEY, id_empresa integer);
CREATE TABLE equ_campana_equipo (id serial PRIMARY KEY, id_campana integer REFERENCES equ_campana,
    id_equipo integer REFERENCES equ_equipo, pendiente boolean DEFAULT true);
CREATE TABLE cat_actividad (id serial PRIMARY KEY, nombre text);
CREATE TABLE fir_firma (id serial PRIMARY KEY, tabla text, id_objeto integer, id_usuario integer, fecha timestamp DEFAULT now(), adjuntos bytea);
