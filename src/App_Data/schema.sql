-- The tables that the library classes read and write; applied by host/start where they are missing.
CREATE TABLE IF NOT EXISTS HostTypes (
    HostTypeID serial PRIMARY KEY,
    HostType varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS OperatingSystems (
    OperatingSystemID serial PRIMARY KEY,
    HostTypeID int NOT NULL REFERENCES HostTypes,
    OperatingSystem varchar(100) NOT NULL,
    ADAttribute varchar(100) NOT NULL,
    HeartbeatStartHour int NOT NULL,
    HeartbeatEndHour int NOT NULL,
    Inbuilt boolean NOT NULL DEFAULT false
);

CREATE TABLE IF NOT EXISTS Hosts (
    HostID serial PRIMARY KEY,
    HostName varchar(255) NOT NULL,
    OperatingSystemID int NOT NULL REFERENCES OperatingSystems,
    HeartbeatTime time
);

CREATE TABLE IF NOT EXISTS SecurityAdminRoles (
    UserName varchar(255) NOT NULL,
    Role varchar(255) NOT NULL,
    PRIMARY KEY (UserName, Role)
);

CREATE TABLE IF NOT EXISTS Styling (
    CSS text NOT NULL
);
