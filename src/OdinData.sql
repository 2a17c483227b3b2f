CREATE TABLE columnnames (column1 TEXT, column2 TEXT, column3 TEXT, column4 TEXT, column5 TEXT, column6 TEXT, column7 TEXT, column8 TEXT, column9 TEXT, column10 TEXT, column11 TEXT, column12 TEXT, column13 TEXT, column14 TEXT, column15 TEXT);
INSERT INTO columnnames (column1, column2, column3, column4, column5) VALUES ('LTP', 'Open', 'High', 'Low', 'Expiry Date');
CREATE TABLE scriptmaster (scriptname TEXT, shortname TEXT, active BIT, Useexpiry BIT);
CREATE TABLE formulamaster (scriptname TEXT, shortname TEXT, formula TEXT, valueformat TEXT, active BIT);
CREATE TABLE scriptinfo (scriptname TEXT);
