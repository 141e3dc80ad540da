-- Constants groups (21, 22, 23, 30, 31): their tbConstMenu items and the tables they open.
-- tbConstMenu: ID (under 6 characters), Gid, Info, title, TableName, Info2, Info3, Type ("p" or
-- "v"), DF. The screens list a table's rows last first, so each table holds its rows in the
-- reverse of the order shown. Where a screen reads captions, the caption row is the last row.
INSERT INTO tbGroup VALUES ('21','Metals','','','','0');
INSERT INTO tbGroup VALUES ('22','Mechanical Properties','','','','0');
INSERT INTO tbGroup VALUES ('23','Periodic Table','','','','0');
INSERT INTO tbGroup VALUES ('30','Physical Constants','','','','0');
INSERT INTO tbGroup VALUES ('31','Wire Tables','','','','0');

INSERT INTO tbConstMenu VALUES ('2101','21','','Galvanic Series of Metals','dbConsGalv_Metals','','','p','0');
INSERT INTO tbConstMenu VALUES ('2102','21','','Aluminium Alloy Tempers','dbConstAlum_Temper','','','p','0');
INSERT INTO tbConstMenu VALUES ('2201','22','','Metals (SI)','dbConstMech_Prop_Met_SI','','','p','0');
INSERT INTO tbConstMenu VALUES ('2202','22','','Non-Metals (SI)','dbConstMech_Prop_Non_met_SI','','','p','0');
INSERT INTO tbConstMenu VALUES ('2203','22','','Metals (US)','dbConstMech_Prop_Met_US','','','p','0');
INSERT INTO tbConstMenu VALUES ('2204','22','','Non-Metals (US)','dbConstMech_Prop_Non_met_US','','','p','0');
INSERT INTO tbConstMenu VALUES ('2301','23','','Elements 1 to 18','dbConstElements','','','p','0');
INSERT INTO tbConstMenu VALUES ('3001','30','','Fundamental Constants','dbConstPhysical','','','v','0');
INSERT INTO tbConstMenu VALUES ('3101','31','','AWG Copper Wire','dbConstAWG_Copper','','','v','0');

-- Galvanic series in sea water, shown from the anodic (most active) end to the cathodic end.
CREATE TABLE dbConsGalv_Metals (Metals TEXT);
INSERT INTO dbConsGalv_Metals VALUES ('Platinum (cathodic)');
INSERT INTO dbConsGalv_Metals VALUES ('Gold');
INSERT INTO dbConsGalv_Metals VALUES ('Graphite');
INSERT INTO dbConsGalv_Metals VALUES ('Titanium');
INSERT INTO dbConsGalv_Metals VALUES ('Silver');
INSERT INTO dbConsGalv_Metals VALUES ('Stainless steel 316 (passive)');
INSERT INTO dbConsGalv_Metals VALUES ('Nickel (passive)');
INSERT INTO dbConsGalv_Metals VALUES ('Copper');
INSERT INTO dbConsGalv_Metals VALUES ('Brass');
INSERT INTO dbConsGalv_Metals VALUES ('Tin');
INSERT INTO dbConsGalv_Metals VALUES ('Lead');
INSERT INTO dbConsGalv_Metals VALUES ('Cast iron');
INSERT INTO dbConsGalv_Metals VALUES ('Mild steel');
INSERT INTO dbConsGalv_Metals VALUES ('Cadmium');
INSERT INTO dbConsGalv_Metals VALUES ('Aluminium');
INSERT INTO dbConsGalv_Metals VALUES ('Zinc');
INSERT INTO dbConsGalv_Metals VALUES ('Magnesium (anodic)');

-- Aluminium temper designations; a row with no temper continues the one shown above it.
CREATE TABLE dbConstAlum_Temper (Temper TEXT, Description TEXT);
INSERT INTO dbConstAlum_Temper VALUES ('T8','Solution heat-treated, cold worked, artificially aged');
INSERT INTO dbConstAlum_Temper VALUES ('T7','Solution heat-treated, overaged (stabilized)');
INSERT INTO dbConstAlum_Temper VALUES ('T6','Solution heat-treated, artificially aged');
INSERT INTO dbConstAlum_Temper VALUES ('T5','Cooled from hot working, artificially aged');
INSERT INTO dbConstAlum_Temper VALUES ('T4','Solution heat-treated, naturally aged');
INSERT INTO dbConstAlum_Temper VALUES ('T3','Solution heat-treated, cold worked, naturally aged');
INSERT INTO dbConstAlum_Temper VALUES ('W','Solution heat-treated (unstable)');
INSERT INTO dbConstAlum_Temper VALUES (NULL,'Second digit: 2 = 1/4 hard, 4 = 1/2 hard, 8 = full hard');
INSERT INTO dbConstAlum_Temper VALUES ('H3','Strain-hardened and stabilized');
INSERT INTO dbConstAlum_Temper VALUES ('H2','Strain-hardened and partially annealed');
INSERT INTO dbConstAlum_Temper VALUES ('H1','Strain-hardened only');
INSERT INTO dbConstAlum_Temper VALUES ('O','Annealed');
INSERT INTO dbConstAlum_Temper VALUES ('F','As fabricated');

-- Mechanical properties at room temperature (typical values); the last row holds the captions.
CREATE TABLE dbConstMech_Prop_Met_SI (Material TEXT, Type TEXT, "Density (kg/m3)" TEXT,
 "Elastic Modulus (GPa)" TEXT, "Tensile Strength (MPa)" TEXT, "Yield Strength (MPa)" TEXT, "Elongation (%)" TEXT);
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Titanium Ti-6Al-4V','Annealed','4430','113.8','950','880','14');
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Copper C11000','Half hard','8890','115','290','250','14');
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Copper C11000','Annealed','8890','115','220','69','45');
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Steel AISI 1020','Cold drawn','7870','200','420','350','15');
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Steel AISI 1020','Hot rolled','7870','200','380','210','25');
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Aluminium 6061','O','2700','68.9','124','55','25');
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Aluminium 6061','T6','2700','68.9','310','276','12');
INSERT INTO dbConstMech_Prop_Met_SI VALUES ('Metal','Condition','Density (kg/m3)','Elastic Modulus (GPa)','Tensile Strength (MPa)','Yield Strength (MPa)','Elongation (%)');

CREATE TABLE dbConstMech_Prop_Met_US (Material TEXT, Type TEXT, "Density (lb/in3)" TEXT,
 "Elastic Modulus (Msi)" TEXT, "Tensile Strength (ksi)" TEXT, "Yield Strength (ksi)" TEXT, "Elongation (%)" TEXT);
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Titanium Ti-6Al-4V','Annealed','0.160','16.5','138','128','14');
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Copper C11000','Half hard','0.321','16.7','42','36','14');
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Copper C11000','Annealed','0.321','16.7','32','10','45');
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Steel AISI 1020','Cold drawn','0.284','29.0','61','51','15');
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Steel AISI 1020','Hot rolled','0.284','29.0','55','30','25');
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Aluminium 6061','O','0.0975','10.0','18','8','25');
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Aluminium 6061','T6','0.0975','10.0','45','40','12');
INSERT INTO dbConstMech_Prop_Met_US VALUES ('Metal','Condition','Density (lb/in3)','Elastic Modulus (Msi)','Tensile Strength (ksi)','Yield Strength (ksi)','Elongation (%)');

CREATE TABLE dbConstMech_Prop_Non_met_SI (Material TEXT, Type TEXT, "Density (kg/m3)" TEXT,
 "Elastic Modulus (GPa)" TEXT, "Tensile Strength (MPa)" TEXT, "Elongation (%)" TEXT);
INSERT INTO dbConstMech_Prop_Non_met_SI VALUES ('PTFE','Unfilled','2200','0.5','25','300');
INSERT INTO dbConstMech_Prop_Non_met_SI VALUES ('Polycarbonate','Unfilled','1200','2.4','65','110');
INSERT INTO dbConstMech_Prop_Non_met_SI VALUES ('Nylon 6/6','30% glass filled, dry','1370','9.0','186','3');
INSERT INTO dbConstMech_Prop_Non_met_SI VALUES ('Nylon 6/6','Unfilled, dry','1140','2.9','83','60');
INSERT INTO dbConstMech_Prop_Non_met_SI VALUES ('Alumina','99.5%','3890','370','260','0');
INSERT INTO dbConstMech_Prop_Non_met_SI VALUES ('Material','Grade','Density (kg/m3)','Elastic Modulus (GPa)','Tensile Strength (MPa)','Elongation (%)');

CREATE TABLE dbConstMech_Prop_Non_met_US (Material TEXT, Type TEXT, "Density (lb/in3)" TEXT,
 "Elastic Modulus (Msi)" TEXT, "Tensile Strength (ksi)" TEXT, "Elongation (%)" TEXT);
INSERT INTO dbConstMech_Prop_Non_met_US VALUES ('PTFE','Unfilled','0.0795','0.073','3.6','300');
INSERT INTO dbConstMech_Prop_Non_met_US VALUES ('Polycarbonate','Unfilled','0.0434','0.35','9.4','110');
INSERT INTO dbConstMech_Prop_Non_met_US VALUES ('Nylon 6/6','30% glass filled, dry','0.0495','1.31','27.0','3');
INSERT INTO dbConstMech_Prop_Non_met_US VALUES ('Nylon 6/6','Unfilled, dry','0.0412','0.42','12.0','60');
INSERT INTO dbConstMech_Prop_Non_met_US VALUES ('Alumina','99.5%','0.1405','53.7','37.7','0');
INSERT INTO dbConstMech_Prop_Non_met_US VALUES ('Material','Grade','Density (lb/in3)','Elastic Modulus (Msi)','Tensile Strength (ksi)','Elongation (%)');

-- Elements 1 to 18 (standard atomic weights, abridged); the last row holds the captions.
CREATE TABLE dbConstElements (Z TEXT, Symbol TEXT, Element TEXT, Weight TEXT, Grp TEXT, Period TEXT);
INSERT INTO dbConstElements VALUES ('18','Ar','Argon','39.95','18','3');
INSERT INTO dbConstElements VALUES ('17','Cl','Chlorine','35.45','17','3');
INSERT INTO dbConstElements VALUES ('16','S','Sulfur','32.06','16','3');
INSERT INTO dbConstElements VALUES ('15','P','Phosphorus','30.974','15','3');
INSERT INTO dbConstElements VALUES ('14','Si','Silicon','28.085','14','3');
INSERT INTO dbConstElements VALUES ('13','Al','Aluminium','26.982','13','3');
INSERT INTO dbConstElements VALUES ('12','Mg','Magnesium','24.305','2','3');
INSERT INTO dbConstElements VALUES ('11','Na','Sodium','22.990','1','3');
INSERT INTO dbConstElements VALUES ('10','Ne','Neon','20.180','18','2');
INSERT INTO dbConstElements VALUES ('9','F','Fluorine','18.998','17','2');
INSERT INTO dbConstElements VALUES ('8','O','Oxygen','15.999','16','2');
INSERT INTO dbConstElements VALUES ('7','N','Nitrogen','14.007','15','2');
INSERT INTO dbConstElements VALUES ('6','C','Carbon','12.011','14','2');
INSERT INTO dbConstElements VALUES ('5','B','Boron','10.81','13','2');
INSERT INTO dbConstElements VALUES ('4','Be','Beryllium','9.0122','2','2');
INSERT INTO dbConstElements VALUES ('3','Li','Lithium','6.94','1','2');
INSERT INTO dbConstElements VALUES ('2','He','Helium','4.0026','18','1');
INSERT INTO dbConstElements VALUES ('1','H','Hydrogen','1.008','1','1');
INSERT INTO dbConstElements VALUES ('Atomic Number','Symbol','Element','Atomic Weight','Group','Period');

-- CODATA 2018 values; the last row holds the captions.
CREATE TABLE dbConstPhysical (Constant TEXT, Symbol TEXT, Value TEXT, Unit TEXT);
INSERT INTO dbConstPhysical VALUES ('Standard gravity','g0','9.80665','m/s2');
INSERT INTO dbConstPhysical VALUES ('Gravitational constant','G','6.67430E-11','m3/(kg s2)');
INSERT INTO dbConstPhysical VALUES ('Molar gas constant','R','8.314462618','J/(mol K)');
INSERT INTO dbConstPhysical VALUES ('Avogadro constant','NA','6.02214076E+23','1/mol');
INSERT INTO dbConstPhysical VALUES ('Boltzmann constant','k','1.380649E-23','J/K');
INSERT INTO dbConstPhysical VALUES ('Electron mass','me','9.1093837015E-31','kg');
INSERT INTO dbConstPhysical VALUES ('Vacuum permittivity','e0','8.8541878128E-12','F/m');
INSERT INTO dbConstPhysical VALUES ('Elementary charge','e','1.602176634E-19','C');
INSERT INTO dbConstPhysical VALUES ('Planck constant','h','6.62607015E-34','J s');
INSERT INTO dbConstPhysical VALUES ('Speed of light in vacuum','c','299792458','m/s');
INSERT INTO dbConstPhysical VALUES ('Constant','Symbol','Value','Unit');

-- Solid annealed copper wire at 20 C; the last row holds the captions.
CREATE TABLE dbConstAWG_Copper (AWG TEXT, DiaMM TEXT, DiaIN TEXT, AreaMM2 TEXT, OhmKM TEXT);
INSERT INTO dbConstAWG_Copper VALUES ('22','0.644','0.0253','0.326','52.96');
INSERT INTO dbConstAWG_Copper VALUES ('20','0.812','0.0320','0.518','33.31');
INSERT INTO dbConstAWG_Copper VALUES ('18','1.024','0.0403','0.823','20.95');
INSERT INTO dbConstAWG_Copper VALUES ('16','1.291','0.0508','1.309','13.17');
INSERT INTO dbConstAWG_Copper VALUES ('14','1.628','0.0641','2.081','8.286');
INSERT INTO dbConstAWG_Copper VALUES ('12','2.053','0.0808','3.309','5.211');
INSERT INTO dbConstAWG_Copper VALUES ('10','2.588','0.1019','5.261','3.277');
INSERT INTO dbConstAWG_Copper VALUES ('AWG','Diameter (mm)','Diameter (in)','Area (mm2)','Resistance (ohm/km)');
