-- What the program needs to run: the administrator, rights, system parameters, report layouts and titles.
SET NAMES utf8mb4;
