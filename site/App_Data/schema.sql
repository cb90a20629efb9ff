CREATE TABLE HostTypes (
    HostTypeID INTEGER PRIMARY KEY,
    HostType TEXT NOT NULL,
    Inbuilt BIT NOT NULL DEFAULT 0
);

CREATE TABLE OperatingSystems (
    OperatingSystemID INTEGER PRIMARY KEY,
    HostTypeID INTEGER NOT NULL REFERENCES HostTypes (HostTypeID),
    OperatingSystem TEXT NOT NULL
);

CREATE TABLE GridSettings (
    UserName TEXT NOT NULL,
    GridName TEXT NOT NULL,
    ScreenResolution TEXT NOT NULL,
    PageSize INTEGER NOT NULL,
    PRIMARY KEY (UserName, GridName, ScreenResolution)
);

CREATE TABLE SecurityAdminRoles (
    UserName TEXT NOT NULL,
    RoleName TEXT NOT NULL,
    PRIMARY KEY (UserName, RoleName)
);

INSERT INTO HostTypes (HostTypeID, HostType, Inbuilt) VALUES
    (1, 'Windows', 1),
    (2, 'Linux', 1),
    (3, 'Mac', 1),
    (4, 'Unix', 1),
    (5, 'Network Device', 1),
    (6, 'Firewall', 1),
    (7, 'Database Server', 1),
    (8, 'Hypervisor', 1),
    (9, 'Storage', 1),
    (10, 'Mainframe', 1),
    (11, 'Printer', 0),
    (12, 'Wireless Access Point', 0);

INSERT INTO OperatingSystems (HostTypeID, OperatingSystem) VALUES
    (1, 'Windows Server 2019'),
    (1, 'Windows Server 2022'),
    (1, 'Windows 11'),
    (2, 'Debian 12'),
    (2, 'Red Hat Enterprise Linux 9'),
    (2, 'Ubuntu 24.04'),
    (3, 'macOS 14'),
    (4, 'AIX 7.3'),
    (4, 'Solaris 11'),
    (5, 'Cisco IOS'),
    (5, 'Juniper Junos'),
    (6, 'FortiOS'),
    (6, 'PAN-OS'),
    (7, 'Microsoft SQL Server'),
    (7, 'PostgreSQL'),
    (8, 'VMware ESXi'),
    (8, 'Proxmox VE'),
    (9, 'NetApp ONTAP'),
    (10, 'z/OS'),
    (11, 'HP FutureSmart'),
    (12, 'Cisco Aironet');
