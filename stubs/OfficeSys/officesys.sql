-- A stand-in of the OfficeSys program's database: OfficeSys is another program whose database
-- can't be had, so this plain PostgreSQL database "officesys" holds just the student table that
-- AutoLib's Utility > Update Student Info. From OfficeSys reads (frmUpdateStudentInfo). The
-- set-up script (scripts/setup-db.sh) creates it and writes ConnectionStringOfficeSys.Txt.
CREATE TABLE Student (
    RegNo       bigint PRIMARY KEY,
    StudentName varchar NOT NULL DEFAULT '',
    FatherName  varchar NOT NULL DEFAULT '',
    Branch      varchar NOT NULL DEFAULT '',
    Address     varchar NOT NULL DEFAULT '',
    City        varchar NOT NULL DEFAULT '',
    State       varchar NOT NULL DEFAULT '',
    ContactNo1  varchar NOT NULL DEFAULT '',
    ContactNo2  varchar NOT NULL DEFAULT ''
);

INSERT INTO Student (RegNo, StudentName, FatherName, Branch, Address, City, State, ContactNo1, ContactNo2) VALUES
    (1, 'Asha Verma', 'Ramesh Verma', 'Science', '12 Station Road', 'Kanpur', 'Uttar Pradesh', '9415000001', ''),
    (2, 'Vikram Singh', 'Harpal Singh', 'Commerce', '4 Civil Lines', 'Lucknow', 'Uttar Pradesh', '9415000002', '0522200002'),
    (3, 'Meena Gupta', 'Suresh Gupta', 'Arts', '7 Mall Road', 'Agra', 'Uttar Pradesh', '', '');
