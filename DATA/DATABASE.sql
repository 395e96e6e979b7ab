-- Реестр обозначений (DATABASE.mdb): зарегистрированные документы и настройки ЭВМ.
CREATE TABLE REGISTRY (
    INDE TEXT,              -- Различительный индекс проекта
    FIRM TEXT,              -- Код организации-разработчика
    CODE TEXT,              -- Код классификационной характеристики
    NUMB TEXT,              -- Регистрационный номер (три цифры)
    NAIM TEXT,              -- Наименование изделия
    DESI TEXT,              -- Фамилия
    DATA TEXT,              -- Дата регистрации
    PRIM TEXT,              -- Примечание
    COMP TEXT,              -- ЭВМ
    USER TEXT               -- Пользователь
);
CREATE TABLE SETTS (
    COMP TEXT PRIMARY KEY,  -- ЭВМ
    REG_DESI TEXT           -- Фамилия, сохраненная для этой ЭВМ
);
