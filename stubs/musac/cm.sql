-- Stands in for MUSAC Classroom Manager's database cm.mdb: the tables and columns gw reads.
-- Cells<n>: one cell a row, Row the student, Col the field. Cells0 Col 16 year level; Cells1 Col 1
-- family name, Col 2 first names; Cells2 Col the option line, Data the class; Cells4 Data an
-- Enumerated.EnumID; Cells5 Col 120001 NSN; Cells9 results, Code the standard in 5 characters,
-- the version in 2 digits and "E", Achievement N, A, M or E.
CREATE TABLE Cells0 (Row INTEGER, Col INTEGER, Data TEXT);
CREATE TABLE Cells1 (Row INTEGER, Col INTEGER, Data TEXT);
CREATE TABLE Cells2 (Row INTEGER, Col INTEGER, Data TEXT);
CREATE TABLE Cells4 (Row INTEGER, Col INTEGER, Data TEXT);
CREATE TABLE Cells5 (Row INTEGER, Col INTEGER, Data TEXT);
CREATE TABLE Cells9 (Row INTEGER, Code TEXT, Achievement TEXT);
CREATE TABLE Enumerated (EnumID INTEGER, Data TEXT);
-- Pointer 10: School the school's number, Detail the same as text; Pointer 90: Detail the current
-- option set.
CREATE TABLE Details (Pointer INTEGER, School INTEGER, Detail TEXT);
-- Line_names: one character a line, the headings of option set Id.
CREATE TABLE option_bases (Id INTEGER, Line_names TEXT);
-- Id = (set - 1) * 500 + 25 * year level + line; Optionsmemo 12 characters a class: 1-6 subject,
-- 7-9 group, 10-12 not read.
CREATE TABLE Option_lines (Id INTEGER, Optionsmemo TEXT);
