-- OP Token Call Mapping: tables and a little master data. ./run.sh loads it into an empty
-- database; ./test.sh loads it afresh before the tests.
CREATE TABLE hospital (ho_code varchar(10) PRIMARY KEY, ho_name varchar(100) NOT NULL, central_hospital boolean NOT NULL);
CREATE TABLE clinic (mh_code varchar(10) PRIMARY KEY, mhc_desc varchar(100) NOT NULL);
CREATE TABLE user_group (user_code varchar(20) NOT NULL, mh_code varchar(10) NOT NULL REFERENCES clinic, PRIMARY KEY (user_code, mh_code));
CREATE TABLE consulting_room (trn_slno serial PRIMARY KEY, mh_code varchar(10) NOT NULL REFERENCES clinic,
    trc_displayname varchar(100) NOT NULL, trc_type varchar(10) NOT NULL);
CREATE TABLE op_counter (cn_code varchar(10) PRIMARY KEY, mh_code varchar(10) NOT NULL REFERENCES clinic, cnc_desc varchar(100) NOT NULL);
CREATE TABLE op_type (ot_code char(2) PRIMARY KEY, ot_desc varchar(30) NOT NULL);
CREATE TABLE room_mapping (tmn_slno serial PRIMARY KEY, mh_code varchar(10) NOT NULL REFERENCES clinic,
    trn_slno integer NOT NULL REFERENCES consulting_room, cn_code varchar(10), tdc_optype char(2) REFERENCES op_type,
    mapping_type varchar(10) NOT NULL, user_code varchar(20), rmd_eddate timestamp, active boolean NOT NULL);

INSERT INTO op_type VALUES ('AL', 'ALL VISIT'), ('NR', 'NEW REGISTRATION'), ('RV', 'REVISIT'), ('BR', 'BOOKED AND REVISIT');
INSERT INTO hospital VALUES ('CH', 'City Hospital', TRUE);
INSERT INTO clinic VALUES ('GEN', 'General Medicine'), ('ENT', 'ENT Clinic');
-- DOCTOR works in both clinics, NURSE in the ENT clinic only.
INSERT INTO user_group VALUES ('DOCTOR', 'GEN'), ('DOCTOR', 'ENT'), ('NURSE', 'ENT');
INSERT INTO consulting_room (mh_code, trc_displayname, trc_type) VALUES ('GEN', 'Room 1', 'OPR'), ('GEN', 'Room 2', 'OPR'),
    ('GEN', 'Minor Procedure Room', 'PRC'), ('ENT', 'ENT Room A', 'OPR'), ('ENT', 'ENT Room B', 'OPR');
INSERT INTO op_counter VALUES ('C1', 'GEN', 'Counter 1'), ('C2', 'GEN', 'Counter 2'), ('C3', 'ENT', 'Counter 3'), ('C4', 'ENT', 'Counter 4');
