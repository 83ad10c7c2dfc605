-- The year database gwYYYY.mdb (SQLite) as the program finds it before test_structure's upgrade
-- steps: columns in the order the program reads them by position. Dates are text (dd/MM/yyyy);
-- yes/no columns hold -1/0 and are never Null.
CREATE TABLE [Students] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Family name] TEXT, [First names] TEXT,
 [Preferred name] TEXT, [Year] TEXT, [NSN] TEXT, [Address1] TEXT, [Address2] TEXT, [Address3] TEXT,
 [Address4] TEXT, [Address5] TEXT, [Postcode] TEXT, [Home phone] TEXT, [Cell phone] TEXT, [Email] TEXT,
 [Gender] TEXT, [Ethnicity] TEXT, [Local ID] TEXT, [Notes] TEXT, [CG1 name] TEXT, [CG1 relationship] TEXT,
 [CG1 phone] TEXT, [CG1 cell] TEXT, [Doctor ID] INTEGER, [Medical] TEXT, [Medications] TEXT,
 [Tetanus] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, [Tetanus date] TEXT, [Medical other] TEXT,
 [Date of birth] TEXT, [Loaned] TEXT, [CG2 name] TEXT, [CG2 relationship] TEXT, [CG2 phone] TEXT,
 [CG2 cell] TEXT, [TEC number] TEXT, [Salutation] TEXT, [Photograph] TEXT, [Licence] TEXT,
 [Vehicle pass] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, [Other] TEXT, [CG1Email] TEXT, [CG2Email] TEXT);
CREATE TABLE [Placements] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Student ID] INTEGER, [Employer ID] INTEGER,
 [Title] TEXT, [Area of Study] TEXT, [Start date] TEXT, [End date] TEXT, [Duration] TEXT, [Times] TEXT,
 [TEC date] TEXT, [Hours] TEXT, [Clothing] TEXT, [Costs] TEXT, [Day] TEXT, [Comment] TEXT, [Notes] TEXT,
 [Student Contract] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Placement Agreement] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Agreement] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Medical Declaration] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Workplace Consent] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Parent Permission] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Learning Plan] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Tasks] TEXT, [Arrangements] TEXT, [Transport to] TEXT, [Transport back] TEXT, [Transport details] TEXT,
 [Visits] TEXT,
 [Enrolment] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Amendment] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Withdrawal] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Unit results] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Student Detail Form] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
 [Withdrawn] INTEGER, [Withdrawn date] TEXT, [Date reported] TEXT, [Outcome] TEXT, [Outcome details] TEXT,
 [Contact] TEXT, [Contact phone] TEXT, [Contact email] TEXT);
CREATE TABLE [Placement units] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Student ID] INTEGER,
 [Placement ID] INTEGER, [Unit] TEXT, [Version] INTEGER, [Title] TEXT, [Level] TEXT, [Credits] TEXT,
 [Provider] TEXT, [Code] TEXT, [Domain] TEXT, [Result] TEXT, [Cost] TEXT, [Date given] TEXT, [Due date] TEXT,
 [Sent for marking] TEXT, [Completed] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, [Resubmission date] TEXT,
 [Resent] TEXT);
CREATE TABLE [Student courses] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Student ID] INTEGER, [Course ID] INTEGER,
 [Costs] TEXT, [Start date] TEXT, [End date] TEXT, [Duration] TEXT, [Times] TEXT, [Course cost] TEXT,
 [Placement ID] TEXT);
CREATE TABLE [Student course units] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Student ID] INTEGER,
 [Course ID] INTEGER, [Unit] TEXT, [Version] INTEGER, [Title] TEXT, [Level] TEXT, [Credits] TEXT, [Result] TEXT,
 [Cost] TEXT, [Date given] TEXT, [Due date] TEXT, [Sent for marking] TEXT,
 [Completed] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, [Resubmission date] TEXT, [Resent] TEXT, [Assessor] TEXT);
CREATE TABLE [Student course others] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Student ID] INTEGER,
 [Course ID] INTEGER, [Certificate] TEXT, [Abbreviation] TEXT, [Result] TEXT, [Cost] TEXT);
CREATE TABLE [Courses] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Course] TEXT, [Start date] TEXT, [End date] TEXT,
 [Duration] TEXT, [Times] TEXT, [Cost] TEXT, [Provider] TEXT, [Provider code] TEXT, [Location] TEXT,
 [Contact] TEXT, [Phone] TEXT, [Cell] TEXT);
CREATE TABLE [Course units] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Course ID] INTEGER, [Unit] TEXT,
 [Version] INTEGER, [Credits] TEXT);
CREATE TABLE [Course others] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Course ID] INTEGER, [Certificate] TEXT,
 [Abbreviation] TEXT);
CREATE TABLE [Units] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Code] TEXT, [Version] INTEGER, [Level] INTEGER,
 [Credits] INTEGER, [Title] TEXT, [Domain] TEXT);
CREATE TABLE [Employers] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Employer] TEXT, [Contact] TEXT,
 [Address1] TEXT, [Address2] TEXT, [Address3] TEXT, [Address4] TEXT, [Phone] TEXT, [Cell] TEXT, [Email] TEXT,
 [Note] TEXT, [Address21] TEXT, [Address22] TEXT, [Address23] TEXT, [Address24] TEXT, [Web site] TEXT,
 [Current] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0, [Category] TEXT);
CREATE TABLE [Providers] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Provider] TEXT, [Provider code] TEXT,
 [Location] TEXT, [Contact] TEXT, [Phone] TEXT, [Cell] TEXT, [Email] TEXT, [Address1] TEXT, [Address2] TEXT,
 [Address3] TEXT, [Address4] TEXT, [Address21] TEXT, [Address22] TEXT, [Address23] TEXT, [Address24] TEXT);
CREATE TABLE [Assessors] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Assessor] TEXT, [Number] TEXT, [Contact] TEXT,
 [Phone] TEXT, [Cell] TEXT, [Email] TEXT, [Address1] TEXT, [Address2] TEXT, [Address3] TEXT, [Address4] TEXT,
 [Address21] TEXT, [Address22] TEXT, [Address23] TEXT, [Address24] TEXT);
CREATE TABLE [Doctors] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Doctor] TEXT, [Address] TEXT, [Phone] TEXT);
CREATE TABLE [Documents] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Title] TEXT, [Contents] TEXT, [Logo1] TEXT,
 [Logo2] TEXT, [Align1] INTEGER, [Align2] INTEGER);
CREATE TABLE [Defaults] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Description] TEXT, [Value] TEXT);
CREATE TABLE [Structests] ([ID] INTEGER, [Title] TEXT, [Date] TEXT);
CREATE TABLE [Missing_Standards] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [StudentNSN] TEXT, [Standard] TEXT,
 [Version] TEXT, [Level] TEXT, [Credits] TEXT, [Result] TEXT);
CREATE TABLE [Costs] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Type] TEXT, [Details] TEXT);
CREATE TABLE [User lists] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Title] TEXT, [Details] TEXT);
CREATE TABLE [Exports] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Title] TEXT, [Fields] TEXT);
CREATE TABLE [Notes] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Date] TEXT, [Title] TEXT, [Details] TEXT, [Completed] TEXT);
CREATE TABLE [Audit Trail] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Date] TEXT, [User] TEXT, [Details] TEXT);
CREATE TABLE [Users] ([ID] INTEGER PRIMARY KEY AUTOINCREMENT, [Login] TEXT, [Password] TEXT, [Rights] TEXT);
